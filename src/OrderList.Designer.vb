<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class OrderList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlOrderList = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'pnlOrderList
        '
        Me.pnlOrderList.AutoScroll = True
        Me.pnlOrderList.BackColor = System.Drawing.Color.White
        Me.pnlOrderList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOrderList.Location = New System.Drawing.Point(0, 0)
        Me.pnlOrderList.Name = "pnlOrderList"
        Me.pnlOrderList.Size = New System.Drawing.Size(998, 148)
        Me.pnlOrderList.TabIndex = 0
        '
        'OrderList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pnlOrderList)
        Me.Name = "OrderList"
        Me.Size = New System.Drawing.Size(998, 148)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlOrderList As System.Windows.Forms.Panel

End Class
