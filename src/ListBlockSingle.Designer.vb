<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListBlockSingle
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
        Me.components = New System.ComponentModel.Container()
        Me.tblListBlockSingle = New System.Windows.Forms.TableLayoutPanel()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.lblOrderCode = New System.Windows.Forms.Label()
        Me.lblArgument1 = New System.Windows.Forms.Label()
        Me.lblArgument2 = New System.Windows.Forms.Label()
        Me.lblArgument3 = New System.Windows.Forms.Label()
        Me.lblArgument4 = New System.Windows.Forms.Label()
        Me.lblArgument5 = New System.Windows.Forms.Label()
        Me.lblArgument6 = New System.Windows.Forms.Label()
        Me.lblArgument7 = New System.Windows.Forms.Label()
        Me.lblArgument8 = New System.Windows.Forms.Label()
        Me.lblArgument9 = New System.Windows.Forms.Label()
        Me.lblArgument10 = New System.Windows.Forms.Label()
        Me.lblArgument11 = New System.Windows.Forms.Label()
        Me.lblArgument12 = New System.Windows.Forms.Label()
        Me.lblArgument13 = New System.Windows.Forms.Label()
        Me.lblArgument14 = New System.Windows.Forms.Label()
        Me.lblArgument15 = New System.Windows.Forms.Label()
        Me.lblArgument16 = New System.Windows.Forms.Label()
        Me.lblArgument17 = New System.Windows.Forms.Label()
        Me.cmsOrderList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mitInsertNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitInsertCopied = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mitCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tblListBlockSingle.SuspendLayout()
        Me.cmsOrderList.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblListBlockSingle
        '
        Me.tblListBlockSingle.AllowDrop = True
        Me.tblListBlockSingle.ColumnCount = 19
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.tblListBlockSingle.Controls.Add(Me.lblNumber, 0, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblOrderCode, 1, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument1, 2, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument2, 3, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument3, 4, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument4, 5, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument5, 6, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument6, 7, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument7, 8, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument8, 9, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument9, 10, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument10, 11, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument11, 12, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument12, 13, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument13, 14, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument14, 15, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument15, 16, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument16, 17, 0)
        Me.tblListBlockSingle.Controls.Add(Me.lblArgument17, 18, 0)
        Me.tblListBlockSingle.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblListBlockSingle.Location = New System.Drawing.Point(0, 0)
        Me.tblListBlockSingle.Margin = New System.Windows.Forms.Padding(0)
        Me.tblListBlockSingle.Name = "tblListBlockSingle"
        Me.tblListBlockSingle.RowCount = 1
        Me.tblListBlockSingle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblListBlockSingle.Size = New System.Drawing.Size(1800, 18)
        Me.tblListBlockSingle.TabIndex = 1
        '
        'lblNumber
        '
        Me.lblNumber.AllowDrop = True
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNumber.Location = New System.Drawing.Point(3, 0)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(34, 18)
        Me.lblNumber.TabIndex = 1
        Me.lblNumber.Text = "-"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOrderCode
        '
        Me.lblOrderCode.AllowDrop = True
        Me.lblOrderCode.AutoSize = True
        Me.lblOrderCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOrderCode.Location = New System.Drawing.Point(43, 0)
        Me.lblOrderCode.Name = "lblOrderCode"
        Me.lblOrderCode.Size = New System.Drawing.Size(91, 18)
        Me.lblOrderCode.TabIndex = 0
        Me.lblOrderCode.Text = "-"
        Me.lblOrderCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument1
        '
        Me.lblArgument1.AllowDrop = True
        Me.lblArgument1.AutoSize = True
        Me.lblArgument1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument1.Location = New System.Drawing.Point(140, 0)
        Me.lblArgument1.Name = "lblArgument1"
        Me.lblArgument1.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument1.TabIndex = 2
        Me.lblArgument1.Text = "-"
        Me.lblArgument1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument2
        '
        Me.lblArgument2.AllowDrop = True
        Me.lblArgument2.AutoSize = True
        Me.lblArgument2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument2.Location = New System.Drawing.Point(237, 0)
        Me.lblArgument2.Name = "lblArgument2"
        Me.lblArgument2.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument2.TabIndex = 3
        Me.lblArgument2.Text = "-"
        Me.lblArgument2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument3
        '
        Me.lblArgument3.AllowDrop = True
        Me.lblArgument3.AutoSize = True
        Me.lblArgument3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument3.Location = New System.Drawing.Point(334, 0)
        Me.lblArgument3.Name = "lblArgument3"
        Me.lblArgument3.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument3.TabIndex = 4
        Me.lblArgument3.Text = "-"
        Me.lblArgument3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument4
        '
        Me.lblArgument4.AllowDrop = True
        Me.lblArgument4.AutoSize = True
        Me.lblArgument4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument4.Location = New System.Drawing.Point(431, 0)
        Me.lblArgument4.Name = "lblArgument4"
        Me.lblArgument4.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument4.TabIndex = 5
        Me.lblArgument4.Text = "-"
        Me.lblArgument4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument5
        '
        Me.lblArgument5.AllowDrop = True
        Me.lblArgument5.AutoSize = True
        Me.lblArgument5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument5.Location = New System.Drawing.Point(528, 0)
        Me.lblArgument5.Name = "lblArgument5"
        Me.lblArgument5.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument5.TabIndex = 6
        Me.lblArgument5.Text = "-"
        Me.lblArgument5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument6
        '
        Me.lblArgument6.AllowDrop = True
        Me.lblArgument6.AutoSize = True
        Me.lblArgument6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument6.Location = New System.Drawing.Point(625, 0)
        Me.lblArgument6.Name = "lblArgument6"
        Me.lblArgument6.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument6.TabIndex = 7
        Me.lblArgument6.Text = "-"
        Me.lblArgument6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument7
        '
        Me.lblArgument7.AllowDrop = True
        Me.lblArgument7.AutoSize = True
        Me.lblArgument7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument7.Location = New System.Drawing.Point(722, 0)
        Me.lblArgument7.Name = "lblArgument7"
        Me.lblArgument7.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument7.TabIndex = 8
        Me.lblArgument7.Text = "-"
        Me.lblArgument7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument8
        '
        Me.lblArgument8.AllowDrop = True
        Me.lblArgument8.AutoSize = True
        Me.lblArgument8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument8.Location = New System.Drawing.Point(819, 0)
        Me.lblArgument8.Name = "lblArgument8"
        Me.lblArgument8.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument8.TabIndex = 9
        Me.lblArgument8.Text = "-"
        Me.lblArgument8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument9
        '
        Me.lblArgument9.AllowDrop = True
        Me.lblArgument9.AutoSize = True
        Me.lblArgument9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument9.Location = New System.Drawing.Point(916, 0)
        Me.lblArgument9.Name = "lblArgument9"
        Me.lblArgument9.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument9.TabIndex = 10
        Me.lblArgument9.Text = "-"
        Me.lblArgument9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument10
        '
        Me.lblArgument10.AllowDrop = True
        Me.lblArgument10.AutoSize = True
        Me.lblArgument10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument10.Location = New System.Drawing.Point(1013, 0)
        Me.lblArgument10.Name = "lblArgument10"
        Me.lblArgument10.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument10.TabIndex = 11
        Me.lblArgument10.Text = "-"
        Me.lblArgument10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument11
        '
        Me.lblArgument11.AllowDrop = True
        Me.lblArgument11.AutoSize = True
        Me.lblArgument11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument11.Location = New System.Drawing.Point(1110, 0)
        Me.lblArgument11.Name = "lblArgument11"
        Me.lblArgument11.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument11.TabIndex = 12
        Me.lblArgument11.Text = "-"
        Me.lblArgument11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument12
        '
        Me.lblArgument12.AllowDrop = True
        Me.lblArgument12.AutoSize = True
        Me.lblArgument12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument12.Location = New System.Drawing.Point(1207, 0)
        Me.lblArgument12.Name = "lblArgument12"
        Me.lblArgument12.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument12.TabIndex = 13
        Me.lblArgument12.Text = "-"
        Me.lblArgument12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument13
        '
        Me.lblArgument13.AllowDrop = True
        Me.lblArgument13.AutoSize = True
        Me.lblArgument13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument13.Location = New System.Drawing.Point(1304, 0)
        Me.lblArgument13.Name = "lblArgument13"
        Me.lblArgument13.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument13.TabIndex = 14
        Me.lblArgument13.Text = "-"
        Me.lblArgument13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument14
        '
        Me.lblArgument14.AllowDrop = True
        Me.lblArgument14.AutoSize = True
        Me.lblArgument14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument14.Location = New System.Drawing.Point(1401, 0)
        Me.lblArgument14.Name = "lblArgument14"
        Me.lblArgument14.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument14.TabIndex = 15
        Me.lblArgument14.Text = "-"
        Me.lblArgument14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument15
        '
        Me.lblArgument15.AllowDrop = True
        Me.lblArgument15.AutoSize = True
        Me.lblArgument15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument15.Location = New System.Drawing.Point(1498, 0)
        Me.lblArgument15.Name = "lblArgument15"
        Me.lblArgument15.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument15.TabIndex = 16
        Me.lblArgument15.Text = "-"
        Me.lblArgument15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument16
        '
        Me.lblArgument16.AllowDrop = True
        Me.lblArgument16.AutoSize = True
        Me.lblArgument16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument16.Location = New System.Drawing.Point(1595, 0)
        Me.lblArgument16.Name = "lblArgument16"
        Me.lblArgument16.Size = New System.Drawing.Size(91, 18)
        Me.lblArgument16.TabIndex = 17
        Me.lblArgument16.Text = "-"
        Me.lblArgument16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblArgument17
        '
        Me.lblArgument17.AllowDrop = True
        Me.lblArgument17.AutoSize = True
        Me.lblArgument17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArgument17.Location = New System.Drawing.Point(1692, 0)
        Me.lblArgument17.Name = "lblArgument17"
        Me.lblArgument17.Size = New System.Drawing.Size(105, 18)
        Me.lblArgument17.TabIndex = 18
        Me.lblArgument17.Text = "-"
        Me.lblArgument17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmsOrderList
        '
        Me.cmsOrderList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mitInsertNew, Me.mitInsertCopied, Me.mitRemove, Me.mitCopy})
        Me.cmsOrderList.Name = "cmsOrderList"
        Me.cmsOrderList.Size = New System.Drawing.Size(191, 92)
        '
        'mitInsertNew
        '
        Me.mitInsertNew.Name = "mitInsertNew"
        Me.mitInsertNew.Size = New System.Drawing.Size(190, 22)
        Me.mitInsertNew.Text = "&Insert New Order"
        '
        'mitInsertCopied
        '
        Me.mitInsertCopied.Name = "mitInsertCopied"
        Me.mitInsertCopied.Size = New System.Drawing.Size(190, 22)
        Me.mitInsertCopied.Text = "I&nsert Copied Order(s)"
        '
        'mitRemove
        '
        Me.mitRemove.Name = "mitRemove"
        Me.mitRemove.Size = New System.Drawing.Size(190, 22)
        Me.mitRemove.Text = "&Remove"
        '
        'mitCopy
        '
        Me.mitCopy.Name = "mitCopy"
        Me.mitCopy.Size = New System.Drawing.Size(190, 22)
        Me.mitCopy.Text = "&Copy"
        '
        'ListBlockSingle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ContextMenuStrip = Me.cmsOrderList
        Me.Controls.Add(Me.tblListBlockSingle)
        Me.Name = "ListBlockSingle"
        Me.Size = New System.Drawing.Size(1798, 18)
        Me.tblListBlockSingle.ResumeLayout(False)
        Me.tblListBlockSingle.PerformLayout()
        Me.cmsOrderList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblListBlockSingle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents lblOrderCode As System.Windows.Forms.Label
    Friend WithEvents lblArgument1 As System.Windows.Forms.Label
    Friend WithEvents lblArgument2 As System.Windows.Forms.Label
    Friend WithEvents lblArgument3 As System.Windows.Forms.Label
    Friend WithEvents lblArgument4 As System.Windows.Forms.Label
    Friend WithEvents lblArgument5 As System.Windows.Forms.Label
    Friend WithEvents lblArgument6 As System.Windows.Forms.Label
    Friend WithEvents lblArgument7 As System.Windows.Forms.Label
    Friend WithEvents lblArgument8 As System.Windows.Forms.Label
    Friend WithEvents lblArgument9 As System.Windows.Forms.Label
    Friend WithEvents lblArgument10 As System.Windows.Forms.Label
    Friend WithEvents lblArgument11 As System.Windows.Forms.Label
    Friend WithEvents lblArgument12 As System.Windows.Forms.Label
    Friend WithEvents lblArgument13 As System.Windows.Forms.Label
    Friend WithEvents lblArgument14 As System.Windows.Forms.Label
    Friend WithEvents lblArgument15 As System.Windows.Forms.Label
    Friend WithEvents lblArgument16 As System.Windows.Forms.Label
    Friend WithEvents lblArgument17 As System.Windows.Forms.Label
    Friend WithEvents cmsOrderList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mitInsertNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitInsertCopied As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitCopy As System.Windows.Forms.ToolStripMenuItem

End Class
