<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.pnlPanel = New System.Windows.Forms.Panel
        Me.grpNumOrders = New System.Windows.Forms.GroupBox
        Me.rad120 = New System.Windows.Forms.RadioButton
        Me.rad90 = New System.Windows.Forms.RadioButton
        Me.rad60 = New System.Windows.Forms.RadioButton
        Me.rad30 = New System.Windows.Forms.RadioButton
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.lblAccount = New System.Windows.Forms.Label
        Me.updGame = New System.Windows.Forms.NumericUpDown
        Me.cboTech = New System.Windows.Forms.ComboBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.CountriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VOEPDataSet = New VOEP.VOEPDataSet
        Me.lblGame = New System.Windows.Forms.Label
        Me.lblTech = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.cbxLoadOnStart = New System.Windows.Forms.CheckBox
        Me.butOK = New System.Windows.Forms.Button
        Me.CountriesTableAdapter = New VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
        Me.cbxLoadOnImport = New System.Windows.Forms.CheckBox
        Me.pnlPanel.SuspendLayout()
        Me.grpNumOrders.SuspendLayout()
        CType(Me.updGame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlPanel
        '
        Me.pnlPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPanel.Controls.Add(Me.grpNumOrders)
        Me.pnlPanel.Controls.Add(Me.txtAccount)
        Me.pnlPanel.Controls.Add(Me.lblAccount)
        Me.pnlPanel.Controls.Add(Me.updGame)
        Me.pnlPanel.Controls.Add(Me.cboTech)
        Me.pnlPanel.Controls.Add(Me.cboCountry)
        Me.pnlPanel.Controls.Add(Me.lblGame)
        Me.pnlPanel.Controls.Add(Me.lblTech)
        Me.pnlPanel.Controls.Add(Me.lblCountry)
        Me.pnlPanel.Controls.Add(Me.lblInfo)
        Me.pnlPanel.Location = New System.Drawing.Point(13, 13)
        Me.pnlPanel.Name = "pnlPanel"
        Me.pnlPanel.Size = New System.Drawing.Size(212, 291)
        Me.pnlPanel.TabIndex = 0
        '
        'grpNumOrders
        '
        Me.grpNumOrders.Controls.Add(Me.rad120)
        Me.grpNumOrders.Controls.Add(Me.rad90)
        Me.grpNumOrders.Controls.Add(Me.rad60)
        Me.grpNumOrders.Controls.Add(Me.rad30)
        Me.grpNumOrders.Location = New System.Drawing.Point(50, 148)
        Me.grpNumOrders.Name = "grpNumOrders"
        Me.grpNumOrders.Size = New System.Drawing.Size(114, 116)
        Me.grpNumOrders.TabIndex = 9
        Me.grpNumOrders.TabStop = False
        Me.grpNumOrders.Text = "Number of orders:"
        '
        'rad120
        '
        Me.rad120.AutoSize = True
        Me.rad120.Location = New System.Drawing.Point(39, 91)
        Me.rad120.Name = "rad120"
        Me.rad120.Size = New System.Drawing.Size(43, 17)
        Me.rad120.TabIndex = 3
        Me.rad120.TabStop = True
        Me.rad120.Text = "120"
        Me.rad120.UseVisualStyleBackColor = True
        '
        'rad90
        '
        Me.rad90.AutoSize = True
        Me.rad90.Location = New System.Drawing.Point(39, 67)
        Me.rad90.Name = "rad90"
        Me.rad90.Size = New System.Drawing.Size(37, 17)
        Me.rad90.TabIndex = 2
        Me.rad90.TabStop = True
        Me.rad90.Text = "90"
        Me.rad90.UseVisualStyleBackColor = True
        '
        'rad60
        '
        Me.rad60.AutoSize = True
        Me.rad60.Location = New System.Drawing.Point(39, 43)
        Me.rad60.Name = "rad60"
        Me.rad60.Size = New System.Drawing.Size(37, 17)
        Me.rad60.TabIndex = 1
        Me.rad60.TabStop = True
        Me.rad60.Text = "60"
        Me.rad60.UseVisualStyleBackColor = True
        '
        'rad30
        '
        Me.rad30.AutoSize = True
        Me.rad30.Location = New System.Drawing.Point(39, 19)
        Me.rad30.Name = "rad30"
        Me.rad30.Size = New System.Drawing.Size(37, 17)
        Me.rad30.TabIndex = 0
        Me.rad30.TabStop = True
        Me.rad30.Text = "30"
        Me.rad30.UseVisualStyleBackColor = True
        '
        'txtAccount
        '
        Me.txtAccount.Location = New System.Drawing.Point(63, 111)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(45, 20)
        Me.txtAccount.TabIndex = 8
        Me.txtAccount.Text = "0"
        Me.txtAccount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Location = New System.Drawing.Point(8, 114)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(47, 13)
        Me.lblAccount.TabIndex = 7
        Me.lblAccount.Text = "Account"
        '
        'updGame
        '
        Me.updGame.Location = New System.Drawing.Point(63, 83)
        Me.updGame.Name = "updGame"
        Me.updGame.Size = New System.Drawing.Size(45, 20)
        Me.updGame.TabIndex = 6
        Me.updGame.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboTech
        '
        Me.cboTech.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboTech.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTech.FormattingEnabled = True
        Me.cboTech.Items.AddRange(New Object() {"American", "British", "German", "Russian"})
        Me.cboTech.Location = New System.Drawing.Point(63, 56)
        Me.cboTech.Name = "cboTech"
        Me.cboTech.Size = New System.Drawing.Size(136, 21)
        Me.cboTech.TabIndex = 5
        '
        'cboCountry
        '
        Me.cboCountry.DataSource = Me.CountriesBindingSource
        Me.cboCountry.DisplayMember = "Country"
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(63, 30)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(136, 21)
        Me.cboCountry.TabIndex = 4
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
        'lblGame
        '
        Me.lblGame.AutoSize = True
        Me.lblGame.Location = New System.Drawing.Point(8, 85)
        Me.lblGame.Name = "lblGame"
        Me.lblGame.Size = New System.Drawing.Size(38, 13)
        Me.lblGame.TabIndex = 3
        Me.lblGame.Text = "Game:"
        '
        'lblTech
        '
        Me.lblTech.AutoSize = True
        Me.lblTech.Location = New System.Drawing.Point(8, 59)
        Me.lblTech.Name = "lblTech"
        Me.lblTech.Size = New System.Drawing.Size(35, 13)
        Me.lblTech.TabIndex = 2
        Me.lblTech.Text = "Tech:"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(8, 33)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(46, 13)
        Me.lblCountry.TabIndex = 1
        Me.lblCountry.Text = "Country:"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(4, 4)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(121, 13)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Defaults for new sheets:"
        '
        'cbxLoadOnStart
        '
        Me.cbxLoadOnStart.AutoSize = True
        Me.cbxLoadOnStart.Location = New System.Drawing.Point(18, 310)
        Me.cbxLoadOnStart.Name = "cbxLoadOnStart"
        Me.cbxLoadOnStart.Size = New System.Drawing.Size(148, 17)
        Me.cbxLoadOnStart.TabIndex = 1
        Me.cbxLoadOnStart.Text = "Load last sheet on startup"
        Me.cbxLoadOnStart.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(64, 366)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 2
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'CountriesTableAdapter
        '
        Me.CountriesTableAdapter.ClearBeforeFill = True
        '
        'cbxLoadOnImport
        '
        Me.cbxLoadOnImport.AutoSize = True
        Me.cbxLoadOnImport.Location = New System.Drawing.Point(18, 333)
        Me.cbxLoadOnImport.Name = "cbxLoadOnImport"
        Me.cbxLoadOnImport.Size = New System.Drawing.Size(192, 17)
        Me.cbxLoadOnImport.TabIndex = 3
        Me.cbxLoadOnImport.Text = "Save imported sheets automatically"
        Me.cbxLoadOnImport.UseVisualStyleBackColor = True
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(239, 401)
        Me.Controls.Add(Me.cbxLoadOnImport)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.cbxLoadOnStart)
        Me.Controls.Add(Me.pnlPanel)
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.pnlPanel.ResumeLayout(False)
        Me.pnlPanel.PerformLayout()
        Me.grpNumOrders.ResumeLayout(False)
        Me.grpNumOrders.PerformLayout()
        CType(Me.updGame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlPanel As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents updGame As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboTech As System.Windows.Forms.ComboBox
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblGame As System.Windows.Forms.Label
    Friend WithEvents lblTech As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents cbxLoadOnStart As System.Windows.Forms.CheckBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents VOEPDataSet As VOEP.VOEPDataSet
    Friend WithEvents CountriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CountriesTableAdapter As VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents cbxLoadOnImport As System.Windows.Forms.CheckBox
    Friend WithEvents grpNumOrders As System.Windows.Forms.GroupBox
    Friend WithEvents rad120 As System.Windows.Forms.RadioButton
    Friend WithEvents rad90 As System.Windows.Forms.RadioButton
    Friend WithEvents rad60 As System.Windows.Forms.RadioButton
    Friend WithEvents rad30 As System.Windows.Forms.RadioButton
End Class
