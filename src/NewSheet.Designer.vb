<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewSheet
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
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.CountriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VOEPDataSet = New VOEP.VOEPDataSet
        Me.SheetsDataSet = New VOEP.SheetsDataSet
        Me.cboTech = New System.Windows.Forms.ComboBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblTech = New System.Windows.Forms.Label
        Me.lblGame = New System.Windows.Forms.Label
        Me.updGame = New System.Windows.Forms.NumericUpDown
        Me.lblTurn = New System.Windows.Forms.Label
        Me.updTurn = New System.Windows.Forms.NumericUpDown
        Me.lblAccount = New System.Windows.Forms.Label
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.butOK = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.CountriesTableAdapter = New VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
        Me.IndexBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IndexTableAdapter = New VOEP.SheetsDataSetTableAdapters.IndexTableTableAdapter
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updGame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updTurn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IndexBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboCountry
        '
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(12, 29)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(227, 21)
        Me.cboCountry.TabIndex = 3
        '
        'CountriesBindingSource
        '
        Me.CountriesBindingSource.DataMember = "Countries"
        Me.CountriesBindingSource.DataSource = Me.VOEPDataSet
        '
        'VOEPDataSet
        '
        Me.VOEPDataSet.DataSetName = "VOEPDataSet"
        Me.VOEPDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SheetsDataSet
        '
        Me.SheetsDataSet.DataSetName = "SheetsDataSet"
        Me.SheetsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cboTech
        '
        Me.cboTech.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboTech.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTech.FormattingEnabled = True
        Me.cboTech.Items.AddRange(New Object() {"American", "British", "German", "Russian"})
        Me.cboTech.Location = New System.Drawing.Point(12, 73)
        Me.cboTech.Name = "cboTech"
        Me.cboTech.Size = New System.Drawing.Size(227, 21)
        Me.cboTech.TabIndex = 4
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(12, 13)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(46, 13)
        Me.lblCountry.TabIndex = 5
        Me.lblCountry.Text = "Country:"
        '
        'lblTech
        '
        Me.lblTech.AutoSize = True
        Me.lblTech.Location = New System.Drawing.Point(12, 57)
        Me.lblTech.Name = "lblTech"
        Me.lblTech.Size = New System.Drawing.Size(66, 13)
        Me.lblTech.TabIndex = 6
        Me.lblTech.Text = "Technology:"
        '
        'lblGame
        '
        Me.lblGame.AutoSize = True
        Me.lblGame.Location = New System.Drawing.Point(47, 106)
        Me.lblGame.Name = "lblGame"
        Me.lblGame.Size = New System.Drawing.Size(38, 13)
        Me.lblGame.TabIndex = 7
        Me.lblGame.Text = "Game:"
        '
        'updGame
        '
        Me.updGame.Location = New System.Drawing.Point(47, 123)
        Me.updGame.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.updGame.Name = "updGame"
        Me.updGame.Size = New System.Drawing.Size(46, 20)
        Me.updGame.TabIndex = 8
        Me.updGame.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTurn
        '
        Me.lblTurn.AutoSize = True
        Me.lblTurn.Location = New System.Drawing.Point(100, 106)
        Me.lblTurn.Name = "lblTurn"
        Me.lblTurn.Size = New System.Drawing.Size(32, 13)
        Me.lblTurn.TabIndex = 9
        Me.lblTurn.Text = "Turn:"
        '
        'updTurn
        '
        Me.updTurn.Location = New System.Drawing.Point(100, 123)
        Me.updTurn.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.updTurn.Name = "updTurn"
        Me.updTurn.Size = New System.Drawing.Size(46, 20)
        Me.updTurn.TabIndex = 10
        Me.updTurn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Location = New System.Drawing.Point(153, 106)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(50, 13)
        Me.lblAccount.TabIndex = 11
        Me.lblAccount.Text = "Account:"
        '
        'txtAccount
        '
        Me.txtAccount.Location = New System.Drawing.Point(153, 123)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(46, 20)
        Me.txtAccount.TabIndex = 12
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(47, 165)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 13
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(128, 165)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 14
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'CountriesTableAdapter
        '
        Me.CountriesTableAdapter.ClearBeforeFill = True
        '
        'IndexBindingSource
        '
        Me.IndexBindingSource.DataMember = "IndexTable"
        Me.IndexBindingSource.DataSource = Me.SheetsDataSet
        '
        'IndexTableAdapter
        '
        Me.IndexTableAdapter.ClearBeforeFill = True
        '
        'NewSheet
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(251, 200)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.updTurn)
        Me.Controls.Add(Me.lblTurn)
        Me.Controls.Add(Me.updGame)
        Me.Controls.Add(Me.lblGame)
        Me.Controls.Add(Me.lblTech)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.cboTech)
        Me.Controls.Add(Me.cboCountry)
        Me.Name = "NewSheet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Ordersheet"
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updGame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updTurn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IndexBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents VOEPDataSet As VOEP.VOEPDataSet
    Friend WithEvents SheetsDataSet As VOEP.SheetsDataSet
    Friend WithEvents cboTech As System.Windows.Forms.ComboBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents lblTech As System.Windows.Forms.Label
    Friend WithEvents lblGame As System.Windows.Forms.Label
    Friend WithEvents updGame As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTurn As System.Windows.Forms.Label
    Friend WithEvents updTurn As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents CountriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CountriesTableAdapter As VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
    Friend WithEvents IndexBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents IndexTableAdapter As VOEP.SheetsDataSetTableAdapters.IndexTableTableAdapter
End Class
