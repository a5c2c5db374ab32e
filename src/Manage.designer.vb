<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage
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
        Me.cmsTreeViewItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mitDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mitChangeTurn = New System.Windows.Forms.ToolStripMenuItem
        Me.mitChangeCountry = New System.Windows.Forms.ToolStripMenuItem
        Me.mitChangeGame = New System.Windows.Forms.ToolStripMenuItem
        Me.tvwList = New System.Windows.Forms.TreeView
        Me.IndexTableAdapter = New VOEP.SheetsDataSetTableAdapters.IndexTableTableAdapter
        Me.cmsTreeViewItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsTreeViewItem
        '
        Me.cmsTreeViewItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mitDelete, Me.mitChangeTurn, Me.mitChangeCountry, Me.mitChangeGame})
        Me.cmsTreeViewItem.Name = "cmsListViewItem"
        Me.cmsTreeViewItem.Size = New System.Drawing.Size(191, 92)
        '
        'mitDelete
        '
        Me.mitDelete.Name = "mitDelete"
        Me.mitDelete.Size = New System.Drawing.Size(190, 22)
        Me.mitDelete.Text = "&Delete"
        '
        'mitChangeTurn
        '
        Me.mitChangeTurn.Name = "mitChangeTurn"
        Me.mitChangeTurn.Size = New System.Drawing.Size(190, 22)
        Me.mitChangeTurn.Text = "Change Turn Number"
        '
        'mitChangeCountry
        '
        Me.mitChangeCountry.Name = "mitChangeCountry"
        Me.mitChangeCountry.Size = New System.Drawing.Size(190, 22)
        Me.mitChangeCountry.Text = "Change Country"
        '
        'mitChangeGame
        '
        Me.mitChangeGame.Name = "mitChangeGame"
        Me.mitChangeGame.Size = New System.Drawing.Size(190, 22)
        Me.mitChangeGame.Text = "Change Game"
        '
        'tvwList
        '
        Me.tvwList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwList.Location = New System.Drawing.Point(0, 0)
        Me.tvwList.Name = "tvwList"
        Me.tvwList.Size = New System.Drawing.Size(497, 441)
        Me.tvwList.TabIndex = 1
        '
        'IndexTableAdapter
        '
        Me.IndexTableAdapter.ClearBeforeFill = True
        '
        'Manage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 441)
        Me.Controls.Add(Me.tvwList)
        Me.Name = "Manage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Order Sheets"
        Me.cmsTreeViewItem.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmsTreeViewItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mitDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitChangeTurn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitChangeCountry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitChangeGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tvwList As System.Windows.Forms.TreeView
    Friend WithEvents IndexTableAdapter As VOEP.SheetsDataSetTableAdapters.IndexTableTableAdapter
End Class
