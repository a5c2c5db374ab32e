<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.butRemove = New System.Windows.Forms.Button
        Me.butInsert = New System.Windows.Forms.Button
        Me.bnNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bniMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.bniMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.bniSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.bniPosition = New System.Windows.Forms.ToolStripTextBox
        Me.bniSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.bniMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.bniMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.bniSeparator2 = New System.Windows.Forms.ToolStripSeparator
        CType(Me.bnNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnNavigator.SuspendLayout()
        Me.SuspendLayout()
        '
        'butRemove
        '
        Me.butRemove.FlatAppearance.BorderSize = 0
        Me.butRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemove.Image = CType(resources.GetObject("butRemove.Image"), System.Drawing.Image)
        Me.butRemove.Location = New System.Drawing.Point(499, 209)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Size = New System.Drawing.Size(25, 25)
        Me.butRemove.TabIndex = 17
        Me.butRemove.TabStop = False
        Me.butRemove.UseVisualStyleBackColor = True
        '
        'butInsert
        '
        Me.butInsert.FlatAppearance.BorderSize = 0
        Me.butInsert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butInsert.Image = CType(resources.GetObject("butInsert.Image"), System.Drawing.Image)
        Me.butInsert.Location = New System.Drawing.Point(471, 209)
        Me.butInsert.Name = "butInsert"
        Me.butInsert.Size = New System.Drawing.Size(25, 25)
        Me.butInsert.TabIndex = 16
        Me.butInsert.TabStop = False
        Me.butInsert.UseVisualStyleBackColor = True
        '
        'bnNavigator
        '
        Me.bnNavigator.AddNewItem = Nothing
        Me.bnNavigator.CountItem = Nothing
        Me.bnNavigator.DeleteItem = Nothing
        Me.bnNavigator.Dock = System.Windows.Forms.DockStyle.None
        Me.bnNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bnNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bniMoveFirstItem, Me.bniMovePreviousItem, Me.bniSeparator, Me.bniPosition, Me.bniSeparator1, Me.bniMoveNextItem, Me.bniMoveLastItem, Me.bniSeparator2})
        Me.bnNavigator.Location = New System.Drawing.Point(300, 210)
        Me.bnNavigator.MoveFirstItem = Nothing
        Me.bnNavigator.MoveLastItem = Nothing
        Me.bnNavigator.MoveNextItem = Nothing
        Me.bnNavigator.MovePreviousItem = Nothing
        Me.bnNavigator.Name = "bnNavigator"
        Me.bnNavigator.PositionItem = Nothing
        Me.bnNavigator.Size = New System.Drawing.Size(155, 25)
        Me.bnNavigator.TabIndex = 15
        Me.bnNavigator.Text = "BindingNavigator"
        '
        'bniMoveFirstItem
        '
        Me.bniMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bniMoveFirstItem.Image = CType(resources.GetObject("bniMoveFirstItem.Image"), System.Drawing.Image)
        Me.bniMoveFirstItem.Name = "bniMoveFirstItem"
        Me.bniMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.bniMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.bniMoveFirstItem.Text = "Move first"
        '
        'bniMovePreviousItem
        '
        Me.bniMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bniMovePreviousItem.Image = CType(resources.GetObject("bniMovePreviousItem.Image"), System.Drawing.Image)
        Me.bniMovePreviousItem.Name = "bniMovePreviousItem"
        Me.bniMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.bniMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.bniMovePreviousItem.Text = "Move previous"
        '
        'bniSeparator
        '
        Me.bniSeparator.Name = "bniSeparator"
        Me.bniSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'bniPosition
        '
        Me.bniPosition.Name = "bniPosition"
        Me.bniPosition.Size = New System.Drawing.Size(40, 25)
        Me.bniPosition.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bniSeparator1
        '
        Me.bniSeparator1.Name = "bniSeparator1"
        Me.bniSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'bniMoveNextItem
        '
        Me.bniMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bniMoveNextItem.Image = CType(resources.GetObject("bniMoveNextItem.Image"), System.Drawing.Image)
        Me.bniMoveNextItem.Name = "bniMoveNextItem"
        Me.bniMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.bniMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.bniMoveNextItem.Text = "Move next"
        '
        'bniMoveLastItem
        '
        Me.bniMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bniMoveLastItem.Image = CType(resources.GetObject("bniMoveLastItem.Image"), System.Drawing.Image)
        Me.bniMoveLastItem.Name = "bniMoveLastItem"
        Me.bniMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.bniMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.bniMoveLastItem.Text = "Move last"
        '
        'bniSeparator2
        '
        Me.bniSeparator2.Name = "bniSeparator2"
        Me.bniSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 732)
        Me.Controls.Add(Me.butRemove)
        Me.Controls.Add(Me.butInsert)
        Me.Controls.Add(Me.bnNavigator)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(800, 38)
        Me.Name = "Main"
        Me.Text = "Victory! Order Entry Program"
        CType(Me.bnNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnNavigator.ResumeLayout(False)
        Me.bnNavigator.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butRemove As System.Windows.Forms.Button
    Friend WithEvents butInsert As System.Windows.Forms.Button
    Friend WithEvents bnNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents bniMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bniMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bniSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bniSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bniMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bniMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bniSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bniPosition As System.Windows.Forms.ToolStripTextBox
End Class
