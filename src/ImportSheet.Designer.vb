<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportSheet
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
        Me.updTurn = New System.Windows.Forms.NumericUpDown
        Me.lblTurn = New System.Windows.Forms.Label
        Me.lblTech = New System.Windows.Forms.Label
        Me.cboTech = New System.Windows.Forms.ComboBox
        Me.butOK = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.dlgFileImport = New System.Windows.Forms.OpenFileDialog
        Me.VOEPDataSet = New VOEP.VOEPDataSet
        Me.IndexTableAdapter = New VOEP.SheetsDataSetTableAdapters.IndexTableTableAdapter
        Me.CountriesTableAdapter = New VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
        Me.SheetsDataSet = New VOEP.SheetsDataSet
        CType(Me.updTurn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'updTurn
        '
        Me.updTurn.Location = New System.Drawing.Point(54, 12)
        Me.updTurn.Maximum = New Decimal(New Integer() {73, 0, 0, 0})
        Me.updTurn.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.updTurn.Name = "updTurn"
        Me.updTurn.Size = New System.Drawing.Size(54, 20)
        Me.updTurn.TabIndex = 0
        Me.updTurn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.updTurn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTurn
        '
        Me.lblTurn.AutoSize = True
        Me.lblTurn.Location = New System.Drawing.Point(16, 14)
        Me.lblTurn.Name = "lblTurn"
        Me.lblTurn.Size = New System.Drawing.Size(32, 13)
        Me.lblTurn.TabIndex = 1
        Me.lblTurn.Text = "Turn:"
        '
        'lblTech
        '
        Me.lblTech.AutoSize = True
        Me.lblTech.Location = New System.Drawing.Point(16, 51)
        Me.lblTech.Name = "lblTech"
        Me.lblTech.Size = New System.Drawing.Size(35, 13)
        Me.lblTech.TabIndex = 2
        Me.lblTech.Text = "Tech:"
        '
        'cboTech
        '
        Me.cboTech.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTech.FormattingEnabled = True
        Me.cboTech.Items.AddRange(New Object() {"American", "British", "German", "Russian"})
        Me.cboTech.Location = New System.Drawing.Point(54, 48)
        Me.cboTech.Name = "cboTech"
        Me.cboTech.Size = New System.Drawing.Size(121, 21)
        Me.cboTech.TabIndex = 3
        '
        'butOK
        '
        Me.butOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.butOK.Location = New System.Drawing.Point(34, 87)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(60, 23)
        Me.butOK.TabIndex = 4
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(100, 87)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(60, 23)
        Me.butCancel.TabIndex = 5
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'dlgFileImport
        '
        ' Mono matches the pattern case-sensitively, and Export writes .TRN, so both cases are listed.
        Me.dlgFileImport.Filter = "Order Files (.trn)|*.trn;*.TRN|All Files (*.*)|*.*"
        '
        'VOEPDataSet
        '
        Me.VOEPDataSet.DataSetName = "VOEPDataSet"
        Me.VOEPDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'IndexTableAdapter
        '
        Me.IndexTableAdapter.ClearBeforeFill = True
        '
        'CountriesTableAdapter
        '
        Me.CountriesTableAdapter.ClearBeforeFill = True
        '
        'SheetsDataSet
        '
        Me.SheetsDataSet.DataSetName = "SheetsDataSet"
        Me.SheetsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Import
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(187, 122)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.cboTech)
        Me.Controls.Add(Me.lblTech)
        Me.Controls.Add(Me.lblTurn)
        Me.Controls.Add(Me.updTurn)
        Me.Name = "Import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Order Sheet"
        CType(Me.updTurn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents updTurn As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTurn As System.Windows.Forms.Label
    Friend WithEvents lblTech As System.Windows.Forms.Label
    Friend WithEvents cboTech As System.Windows.Forms.ComboBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents dlgFileImport As System.Windows.Forms.OpenFileDialog
    Friend WithEvents VOEPDataSet As VOEP.VOEPDataSet
    Friend WithEvents IndexTableAdapter As VOEP.SheetsDataSetTableAdapters.IndexTableTableAdapter
    Friend WithEvents CountriesTableAdapter As VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
    Friend WithEvents SheetsDataSet As VOEP.SheetsDataSet
End Class
