<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangeCountry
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
        Me.butOK = New System.Windows.Forms.Button
        Me.CountriesTableAdapter = New VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboCountry
        '
        Me.cboCountry.DataSource = Me.CountriesBindingSource
        Me.cboCountry.DisplayMember = "Country"
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(13, 13)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(157, 21)
        Me.cboCountry.TabIndex = 0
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
        'butOK
        '
        Me.butOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.butOK.Location = New System.Drawing.Point(54, 40)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 14
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'CountriesTableAdapter
        '
        Me.CountriesTableAdapter.ClearBeforeFill = True
        '
        'frmChangeCountry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(182, 71)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.cboCountry)
        Me.Name = "frmChangeCountry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Country"
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VOEPDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents VOEPDataSet As VOEP.VOEPDataSet
    Friend WithEvents CountriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CountriesTableAdapter As VOEP.VOEPDataSetTableAdapters.CountriesTableAdapter
End Class
