<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditBlockDouble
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditBlockDouble))
        Me.tblControls = New System.Windows.Forms.TableLayoutPanel
        Me.butHelp = New System.Windows.Forms.Button
        Me.lblControl30 = New System.Windows.Forms.Label
        Me.lblControl33 = New System.Windows.Forms.Label
        Me.lblControl34 = New System.Windows.Forms.Label
        Me.lblControl32 = New System.Windows.Forms.Label
        Me.lblControl31 = New System.Windows.Forms.Label
        Me.lblControl26 = New System.Windows.Forms.Label
        Me.lblControl25 = New System.Windows.Forms.Label
        Me.lblControl27 = New System.Windows.Forms.Label
        Me.lblControl28 = New System.Windows.Forms.Label
        Me.lblControl29 = New System.Windows.Forms.Label
        Me.lblControl18 = New System.Windows.Forms.Label
        Me.lblControl19 = New System.Windows.Forms.Label
        Me.lblControl20 = New System.Windows.Forms.Label
        Me.lblControl21 = New System.Windows.Forms.Label
        Me.lblControl22 = New System.Windows.Forms.Label
        Me.lblControl23 = New System.Windows.Forms.Label
        Me.lblControl24 = New System.Windows.Forms.Label
        Me.cboControl18 = New System.Windows.Forms.ComboBox
        Me.cboControl19 = New System.Windows.Forms.ComboBox
        Me.cboControl25 = New System.Windows.Forms.ComboBox
        Me.cboControl24 = New System.Windows.Forms.ComboBox
        Me.cboControl22 = New System.Windows.Forms.ComboBox
        Me.cboControl20 = New System.Windows.Forms.ComboBox
        Me.cboControl21 = New System.Windows.Forms.ComboBox
        Me.cboControl23 = New System.Windows.Forms.ComboBox
        Me.cboControl31 = New System.Windows.Forms.ComboBox
        Me.cboControl30 = New System.Windows.Forms.ComboBox
        Me.cboControl28 = New System.Windows.Forms.ComboBox
        Me.cboControl26 = New System.Windows.Forms.ComboBox
        Me.cboControl27 = New System.Windows.Forms.ComboBox
        Me.cboControl29 = New System.Windows.Forms.ComboBox
        Me.cboControl33 = New System.Windows.Forms.ComboBox
        Me.cboControl32 = New System.Windows.Forms.ComboBox
        Me.cboControl34 = New System.Windows.Forms.ComboBox
        Me.cboDoubleOrder = New System.Windows.Forms.ComboBox
        Me.cboOrder = New VOEP.NoWheelComboBox
        Me.lblOrder = New System.Windows.Forms.Label
        Me.lblControl1 = New System.Windows.Forms.Label
        Me.lblControl2 = New System.Windows.Forms.Label
        Me.lblControl3 = New System.Windows.Forms.Label
        Me.lblControl4 = New System.Windows.Forms.Label
        Me.lblControl5 = New System.Windows.Forms.Label
        Me.lblControl6 = New System.Windows.Forms.Label
        Me.lblControl7 = New System.Windows.Forms.Label
        Me.lblControl8 = New System.Windows.Forms.Label
        Me.lblControl9 = New System.Windows.Forms.Label
        Me.lblControl10 = New System.Windows.Forms.Label
        Me.lblControl11 = New System.Windows.Forms.Label
        Me.lblControl12 = New System.Windows.Forms.Label
        Me.lblControl13 = New System.Windows.Forms.Label
        Me.lblControl14 = New System.Windows.Forms.Label
        Me.lblControl15 = New System.Windows.Forms.Label
        Me.lblControl16 = New System.Windows.Forms.Label
        Me.lblControl17 = New System.Windows.Forms.Label
        Me.cboControl1 = New System.Windows.Forms.ComboBox
        Me.cboControl2 = New System.Windows.Forms.ComboBox
        Me.cboControl3 = New System.Windows.Forms.ComboBox
        Me.cboControl4 = New System.Windows.Forms.ComboBox
        Me.cboControl5 = New System.Windows.Forms.ComboBox
        Me.cboControl6 = New System.Windows.Forms.ComboBox
        Me.cboControl7 = New System.Windows.Forms.ComboBox
        Me.cboControl8 = New System.Windows.Forms.ComboBox
        Me.cboControl9 = New System.Windows.Forms.ComboBox
        Me.cboControl10 = New System.Windows.Forms.ComboBox
        Me.cboControl11 = New System.Windows.Forms.ComboBox
        Me.cboControl12 = New System.Windows.Forms.ComboBox
        Me.cboControl13 = New System.Windows.Forms.ComboBox
        Me.cboControl14 = New System.Windows.Forms.ComboBox
        Me.cboControl15 = New System.Windows.Forms.ComboBox
        Me.cboControl16 = New System.Windows.Forms.ComboBox
        Me.cboControl17 = New System.Windows.Forms.ComboBox
        Me.butSingle = New System.Windows.Forms.Button
        Me.tblControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblControls
        '
        Me.tblControls.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblControls.ColumnCount = 6
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.419289!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31614!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31614!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31614!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31614!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31614!))
        Me.tblControls.Controls.Add(Me.butHelp, 1, 0)
        Me.tblControls.Controls.Add(Me.lblControl30, 1, 14)
        Me.tblControls.Controls.Add(Me.lblControl33, 4, 14)
        Me.tblControls.Controls.Add(Me.lblControl34, 5, 14)
        Me.tblControls.Controls.Add(Me.lblControl32, 3, 14)
        Me.tblControls.Controls.Add(Me.lblControl31, 2, 14)
        Me.tblControls.Controls.Add(Me.lblControl26, 2, 12)
        Me.tblControls.Controls.Add(Me.lblControl25, 1, 12)
        Me.tblControls.Controls.Add(Me.lblControl27, 3, 12)
        Me.tblControls.Controls.Add(Me.lblControl28, 4, 12)
        Me.tblControls.Controls.Add(Me.lblControl29, 5, 12)
        Me.tblControls.Controls.Add(Me.lblControl18, 4, 8)
        Me.tblControls.Controls.Add(Me.lblControl19, 5, 8)
        Me.tblControls.Controls.Add(Me.lblControl20, 1, 10)
        Me.tblControls.Controls.Add(Me.lblControl21, 2, 10)
        Me.tblControls.Controls.Add(Me.lblControl22, 3, 10)
        Me.tblControls.Controls.Add(Me.lblControl23, 4, 10)
        Me.tblControls.Controls.Add(Me.lblControl24, 5, 10)
        Me.tblControls.Controls.Add(Me.cboControl18, 4, 9)
        Me.tblControls.Controls.Add(Me.cboControl19, 5, 9)
        Me.tblControls.Controls.Add(Me.cboControl25, 1, 13)
        Me.tblControls.Controls.Add(Me.cboControl24, 5, 11)
        Me.tblControls.Controls.Add(Me.cboControl22, 3, 11)
        Me.tblControls.Controls.Add(Me.cboControl20, 1, 11)
        Me.tblControls.Controls.Add(Me.cboControl21, 2, 11)
        Me.tblControls.Controls.Add(Me.cboControl23, 4, 11)
        Me.tblControls.Controls.Add(Me.cboControl31, 2, 15)
        Me.tblControls.Controls.Add(Me.cboControl30, 1, 15)
        Me.tblControls.Controls.Add(Me.cboControl28, 4, 13)
        Me.tblControls.Controls.Add(Me.cboControl26, 2, 13)
        Me.tblControls.Controls.Add(Me.cboControl27, 3, 13)
        Me.tblControls.Controls.Add(Me.cboControl29, 5, 13)
        Me.tblControls.Controls.Add(Me.cboControl33, 4, 15)
        Me.tblControls.Controls.Add(Me.cboControl32, 3, 15)
        Me.tblControls.Controls.Add(Me.cboControl34, 5, 15)
        Me.tblControls.Controls.Add(Me.cboDoubleOrder, 0, 9)
        Me.tblControls.Controls.Add(Me.cboOrder, 0, 1)
        Me.tblControls.Controls.Add(Me.lblOrder, 0, 0)
        Me.tblControls.Controls.Add(Me.lblControl1, 4, 0)
        Me.tblControls.Controls.Add(Me.lblControl2, 5, 0)
        Me.tblControls.Controls.Add(Me.lblControl3, 1, 2)
        Me.tblControls.Controls.Add(Me.lblControl4, 2, 2)
        Me.tblControls.Controls.Add(Me.lblControl5, 3, 2)
        Me.tblControls.Controls.Add(Me.lblControl6, 4, 2)
        Me.tblControls.Controls.Add(Me.lblControl7, 5, 2)
        Me.tblControls.Controls.Add(Me.lblControl8, 1, 4)
        Me.tblControls.Controls.Add(Me.lblControl9, 2, 4)
        Me.tblControls.Controls.Add(Me.lblControl10, 3, 4)
        Me.tblControls.Controls.Add(Me.lblControl11, 4, 4)
        Me.tblControls.Controls.Add(Me.lblControl12, 5, 4)
        Me.tblControls.Controls.Add(Me.lblControl13, 1, 6)
        Me.tblControls.Controls.Add(Me.lblControl14, 2, 6)
        Me.tblControls.Controls.Add(Me.lblControl15, 3, 6)
        Me.tblControls.Controls.Add(Me.lblControl16, 4, 6)
        Me.tblControls.Controls.Add(Me.lblControl17, 5, 6)
        Me.tblControls.Controls.Add(Me.cboControl1, 4, 1)
        Me.tblControls.Controls.Add(Me.cboControl2, 5, 1)
        Me.tblControls.Controls.Add(Me.cboControl3, 1, 3)
        Me.tblControls.Controls.Add(Me.cboControl4, 2, 3)
        Me.tblControls.Controls.Add(Me.cboControl5, 3, 3)
        Me.tblControls.Controls.Add(Me.cboControl6, 4, 3)
        Me.tblControls.Controls.Add(Me.cboControl7, 5, 3)
        Me.tblControls.Controls.Add(Me.cboControl8, 1, 5)
        Me.tblControls.Controls.Add(Me.cboControl9, 2, 5)
        Me.tblControls.Controls.Add(Me.cboControl10, 3, 5)
        Me.tblControls.Controls.Add(Me.cboControl11, 4, 5)
        Me.tblControls.Controls.Add(Me.cboControl12, 5, 5)
        Me.tblControls.Controls.Add(Me.cboControl13, 1, 7)
        Me.tblControls.Controls.Add(Me.cboControl14, 2, 7)
        Me.tblControls.Controls.Add(Me.cboControl15, 3, 7)
        Me.tblControls.Controls.Add(Me.cboControl16, 4, 7)
        Me.tblControls.Controls.Add(Me.cboControl17, 5, 7)
        Me.tblControls.Controls.Add(Me.butSingle, 0, 15)
        Me.tblControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblControls.Location = New System.Drawing.Point(0, 0)
        Me.tblControls.Name = "tblControls"
        Me.tblControls.RowCount = 16
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.Size = New System.Drawing.Size(750, 400)
        Me.tblControls.TabIndex = 0
        '
        'butHelp
        '
        Me.butHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.butHelp.FlatAppearance.BorderSize = 0
        Me.butHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHelp.Image = CType(resources.GetObject("butHelp.Image"), System.Drawing.Image)
        Me.butHelp.Location = New System.Drawing.Point(67, 4)
        Me.butHelp.Name = "butHelp"
        Me.butHelp.Size = New System.Drawing.Size(18, 18)
        Me.butHelp.TabIndex = 36
        Me.butHelp.UseVisualStyleBackColor = True
        '
        'lblControl30
        '
        Me.lblControl30.AutoSize = True
        Me.lblControl30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl30.Location = New System.Drawing.Point(67, 351)
        Me.lblControl30.Name = "lblControl30"
        Me.lblControl30.Size = New System.Drawing.Size(130, 24)
        Me.lblControl30.TabIndex = 67
        Me.lblControl30.Text = "-"
        Me.lblControl30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl33
        '
        Me.lblControl33.AutoSize = True
        Me.lblControl33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl33.Location = New System.Drawing.Point(478, 351)
        Me.lblControl33.Name = "lblControl33"
        Me.lblControl33.Size = New System.Drawing.Size(130, 24)
        Me.lblControl33.TabIndex = 70
        Me.lblControl33.Text = "-"
        Me.lblControl33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl34
        '
        Me.lblControl34.AutoSize = True
        Me.lblControl34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl34.Location = New System.Drawing.Point(615, 351)
        Me.lblControl34.Name = "lblControl34"
        Me.lblControl34.Size = New System.Drawing.Size(131, 24)
        Me.lblControl34.TabIndex = 71
        Me.lblControl34.Text = "-"
        Me.lblControl34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl32
        '
        Me.lblControl32.AutoSize = True
        Me.lblControl32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl32.Location = New System.Drawing.Point(341, 351)
        Me.lblControl32.Name = "lblControl32"
        Me.lblControl32.Size = New System.Drawing.Size(130, 24)
        Me.lblControl32.TabIndex = 69
        Me.lblControl32.Text = "-"
        Me.lblControl32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl31
        '
        Me.lblControl31.AutoSize = True
        Me.lblControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl31.Location = New System.Drawing.Point(204, 351)
        Me.lblControl31.Name = "lblControl31"
        Me.lblControl31.Size = New System.Drawing.Size(130, 24)
        Me.lblControl31.TabIndex = 68
        Me.lblControl31.Text = "-"
        Me.lblControl31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl26
        '
        Me.lblControl26.AutoSize = True
        Me.lblControl26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl26.Location = New System.Drawing.Point(204, 301)
        Me.lblControl26.Name = "lblControl26"
        Me.lblControl26.Size = New System.Drawing.Size(130, 24)
        Me.lblControl26.TabIndex = 63
        Me.lblControl26.Text = "-"
        Me.lblControl26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl25
        '
        Me.lblControl25.AutoSize = True
        Me.lblControl25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl25.Location = New System.Drawing.Point(67, 301)
        Me.lblControl25.Name = "lblControl25"
        Me.lblControl25.Size = New System.Drawing.Size(130, 24)
        Me.lblControl25.TabIndex = 62
        Me.lblControl25.Text = "-"
        Me.lblControl25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl27
        '
        Me.lblControl27.AutoSize = True
        Me.lblControl27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl27.Location = New System.Drawing.Point(341, 301)
        Me.lblControl27.Name = "lblControl27"
        Me.lblControl27.Size = New System.Drawing.Size(130, 24)
        Me.lblControl27.TabIndex = 64
        Me.lblControl27.Text = "-"
        Me.lblControl27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl28
        '
        Me.lblControl28.AutoSize = True
        Me.lblControl28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl28.Location = New System.Drawing.Point(478, 301)
        Me.lblControl28.Name = "lblControl28"
        Me.lblControl28.Size = New System.Drawing.Size(130, 24)
        Me.lblControl28.TabIndex = 65
        Me.lblControl28.Text = "-"
        Me.lblControl28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl29
        '
        Me.lblControl29.AutoSize = True
        Me.lblControl29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl29.Location = New System.Drawing.Point(615, 301)
        Me.lblControl29.Name = "lblControl29"
        Me.lblControl29.Size = New System.Drawing.Size(131, 24)
        Me.lblControl29.TabIndex = 66
        Me.lblControl29.Text = "-"
        Me.lblControl29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl18
        '
        Me.lblControl18.AutoSize = True
        Me.lblControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl18.Location = New System.Drawing.Point(478, 201)
        Me.lblControl18.Name = "lblControl18"
        Me.lblControl18.Size = New System.Drawing.Size(130, 24)
        Me.lblControl18.TabIndex = 54
        Me.lblControl18.Text = "-"
        Me.lblControl18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl19
        '
        Me.lblControl19.AutoSize = True
        Me.lblControl19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl19.Location = New System.Drawing.Point(615, 201)
        Me.lblControl19.Name = "lblControl19"
        Me.lblControl19.Size = New System.Drawing.Size(131, 24)
        Me.lblControl19.TabIndex = 55
        Me.lblControl19.Text = "-"
        Me.lblControl19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl20
        '
        Me.lblControl20.AutoSize = True
        Me.lblControl20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl20.Location = New System.Drawing.Point(67, 251)
        Me.lblControl20.Name = "lblControl20"
        Me.lblControl20.Size = New System.Drawing.Size(130, 24)
        Me.lblControl20.TabIndex = 57
        Me.lblControl20.Text = "-"
        Me.lblControl20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl21
        '
        Me.lblControl21.AutoSize = True
        Me.lblControl21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl21.Location = New System.Drawing.Point(204, 251)
        Me.lblControl21.Name = "lblControl21"
        Me.lblControl21.Size = New System.Drawing.Size(130, 24)
        Me.lblControl21.TabIndex = 58
        Me.lblControl21.Text = "-"
        Me.lblControl21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl22
        '
        Me.lblControl22.AutoSize = True
        Me.lblControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl22.Location = New System.Drawing.Point(341, 251)
        Me.lblControl22.Name = "lblControl22"
        Me.lblControl22.Size = New System.Drawing.Size(130, 24)
        Me.lblControl22.TabIndex = 59
        Me.lblControl22.Text = "-"
        Me.lblControl22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl23
        '
        Me.lblControl23.AutoSize = True
        Me.lblControl23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl23.Location = New System.Drawing.Point(478, 251)
        Me.lblControl23.Name = "lblControl23"
        Me.lblControl23.Size = New System.Drawing.Size(130, 24)
        Me.lblControl23.TabIndex = 60
        Me.lblControl23.Text = "-"
        Me.lblControl23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl24
        '
        Me.lblControl24.AutoSize = True
        Me.lblControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl24.Location = New System.Drawing.Point(615, 251)
        Me.lblControl24.Name = "lblControl24"
        Me.lblControl24.Size = New System.Drawing.Size(131, 24)
        Me.lblControl24.TabIndex = 61
        Me.lblControl24.Text = "-"
        Me.lblControl24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboControl18
        '
        Me.cboControl18.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl18.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl18.FormattingEnabled = True
        Me.cboControl18.Location = New System.Drawing.Point(475, 226)
        Me.cboControl18.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl18.Name = "cboControl18"
        Me.cboControl18.Size = New System.Drawing.Size(136, 21)
        Me.cboControl18.Sorted = True
        Me.cboControl18.TabIndex = 18
        Me.cboControl18.Tag = "18"
        Me.cboControl18.Visible = False
        '
        'cboControl19
        '
        Me.cboControl19.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl19.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl19.FormattingEnabled = True
        Me.cboControl19.Location = New System.Drawing.Point(612, 226)
        Me.cboControl19.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl19.Name = "cboControl19"
        Me.cboControl19.Size = New System.Drawing.Size(137, 21)
        Me.cboControl19.Sorted = True
        Me.cboControl19.TabIndex = 19
        Me.cboControl19.Tag = "19"
        Me.cboControl19.Visible = False
        '
        'cboControl25
        '
        Me.cboControl25.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl25.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl25.FormattingEnabled = True
        Me.cboControl25.Location = New System.Drawing.Point(64, 326)
        Me.cboControl25.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl25.Name = "cboControl25"
        Me.cboControl25.Size = New System.Drawing.Size(136, 21)
        Me.cboControl25.Sorted = True
        Me.cboControl25.TabIndex = 25
        Me.cboControl25.Tag = "25"
        Me.cboControl25.Visible = False
        '
        'cboControl24
        '
        Me.cboControl24.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl24.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl24.FormattingEnabled = True
        Me.cboControl24.Location = New System.Drawing.Point(612, 276)
        Me.cboControl24.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl24.Name = "cboControl24"
        Me.cboControl24.Size = New System.Drawing.Size(137, 21)
        Me.cboControl24.Sorted = True
        Me.cboControl24.TabIndex = 24
        Me.cboControl24.Tag = "24"
        Me.cboControl24.Visible = False
        '
        'cboControl22
        '
        Me.cboControl22.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl22.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl22.FormattingEnabled = True
        Me.cboControl22.Location = New System.Drawing.Point(338, 276)
        Me.cboControl22.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl22.Name = "cboControl22"
        Me.cboControl22.Size = New System.Drawing.Size(136, 21)
        Me.cboControl22.Sorted = True
        Me.cboControl22.TabIndex = 22
        Me.cboControl22.Tag = "22"
        Me.cboControl22.Visible = False
        '
        'cboControl20
        '
        Me.cboControl20.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl20.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl20.FormattingEnabled = True
        Me.cboControl20.Location = New System.Drawing.Point(64, 276)
        Me.cboControl20.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl20.Name = "cboControl20"
        Me.cboControl20.Size = New System.Drawing.Size(136, 21)
        Me.cboControl20.Sorted = True
        Me.cboControl20.TabIndex = 20
        Me.cboControl20.Tag = "20"
        Me.cboControl20.Visible = False
        '
        'cboControl21
        '
        Me.cboControl21.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl21.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl21.FormattingEnabled = True
        Me.cboControl21.Location = New System.Drawing.Point(201, 276)
        Me.cboControl21.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl21.Name = "cboControl21"
        Me.cboControl21.Size = New System.Drawing.Size(136, 21)
        Me.cboControl21.Sorted = True
        Me.cboControl21.TabIndex = 21
        Me.cboControl21.Tag = "21"
        Me.cboControl21.Visible = False
        '
        'cboControl23
        '
        Me.cboControl23.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl23.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl23.FormattingEnabled = True
        Me.cboControl23.Location = New System.Drawing.Point(475, 276)
        Me.cboControl23.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl23.Name = "cboControl23"
        Me.cboControl23.Size = New System.Drawing.Size(136, 21)
        Me.cboControl23.Sorted = True
        Me.cboControl23.TabIndex = 23
        Me.cboControl23.Tag = "23"
        Me.cboControl23.Visible = False
        '
        'cboControl31
        '
        Me.cboControl31.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl31.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl31.FormattingEnabled = True
        Me.cboControl31.Location = New System.Drawing.Point(201, 376)
        Me.cboControl31.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl31.Name = "cboControl31"
        Me.cboControl31.Size = New System.Drawing.Size(136, 21)
        Me.cboControl31.Sorted = True
        Me.cboControl31.TabIndex = 31
        Me.cboControl31.Tag = "31"
        Me.cboControl31.Visible = False
        '
        'cboControl30
        '
        Me.cboControl30.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl30.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl30.FormattingEnabled = True
        Me.cboControl30.Location = New System.Drawing.Point(64, 376)
        Me.cboControl30.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl30.Name = "cboControl30"
        Me.cboControl30.Size = New System.Drawing.Size(136, 21)
        Me.cboControl30.Sorted = True
        Me.cboControl30.TabIndex = 30
        Me.cboControl30.Tag = "30"
        Me.cboControl30.Visible = False
        '
        'cboControl28
        '
        Me.cboControl28.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl28.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl28.FormattingEnabled = True
        Me.cboControl28.Location = New System.Drawing.Point(475, 326)
        Me.cboControl28.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl28.Name = "cboControl28"
        Me.cboControl28.Size = New System.Drawing.Size(136, 21)
        Me.cboControl28.Sorted = True
        Me.cboControl28.TabIndex = 28
        Me.cboControl28.Tag = "28"
        Me.cboControl28.Visible = False
        '
        'cboControl26
        '
        Me.cboControl26.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl26.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl26.FormattingEnabled = True
        Me.cboControl26.Location = New System.Drawing.Point(201, 326)
        Me.cboControl26.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl26.Name = "cboControl26"
        Me.cboControl26.Size = New System.Drawing.Size(136, 21)
        Me.cboControl26.Sorted = True
        Me.cboControl26.TabIndex = 26
        Me.cboControl26.Tag = "26"
        Me.cboControl26.Visible = False
        '
        'cboControl27
        '
        Me.cboControl27.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl27.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl27.FormattingEnabled = True
        Me.cboControl27.Location = New System.Drawing.Point(338, 326)
        Me.cboControl27.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl27.Name = "cboControl27"
        Me.cboControl27.Size = New System.Drawing.Size(136, 21)
        Me.cboControl27.Sorted = True
        Me.cboControl27.TabIndex = 27
        Me.cboControl27.Tag = "27"
        Me.cboControl27.Visible = False
        '
        'cboControl29
        '
        Me.cboControl29.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl29.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl29.FormattingEnabled = True
        Me.cboControl29.Location = New System.Drawing.Point(612, 326)
        Me.cboControl29.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl29.Name = "cboControl29"
        Me.cboControl29.Size = New System.Drawing.Size(137, 21)
        Me.cboControl29.Sorted = True
        Me.cboControl29.TabIndex = 29
        Me.cboControl29.Tag = "29"
        Me.cboControl29.Visible = False
        '
        'cboControl33
        '
        Me.cboControl33.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl33.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl33.FormattingEnabled = True
        Me.cboControl33.Location = New System.Drawing.Point(475, 376)
        Me.cboControl33.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl33.Name = "cboControl33"
        Me.cboControl33.Size = New System.Drawing.Size(136, 21)
        Me.cboControl33.Sorted = True
        Me.cboControl33.TabIndex = 33
        Me.cboControl33.Tag = "33"
        Me.cboControl33.Visible = False
        '
        'cboControl32
        '
        Me.cboControl32.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl32.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl32.FormattingEnabled = True
        Me.cboControl32.Location = New System.Drawing.Point(338, 376)
        Me.cboControl32.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl32.Name = "cboControl32"
        Me.cboControl32.Size = New System.Drawing.Size(136, 21)
        Me.cboControl32.Sorted = True
        Me.cboControl32.TabIndex = 32
        Me.cboControl32.Tag = "32"
        Me.cboControl32.Visible = False
        '
        'cboControl34
        '
        Me.cboControl34.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl34.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl34.FormattingEnabled = True
        Me.cboControl34.Location = New System.Drawing.Point(612, 376)
        Me.cboControl34.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl34.Name = "cboControl34"
        Me.cboControl34.Size = New System.Drawing.Size(137, 21)
        Me.cboControl34.Sorted = True
        Me.cboControl34.TabIndex = 34
        Me.cboControl34.Tag = "34"
        Me.cboControl34.Visible = False
        '
        'cboDoubleOrder
        '
        Me.cboDoubleOrder.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDoubleOrder.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tblControls.SetColumnSpan(Me.cboDoubleOrder, 4)
        Me.cboDoubleOrder.DisplayMember = "LongName"
        Me.cboDoubleOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDoubleOrder.Enabled = False
        Me.cboDoubleOrder.Location = New System.Drawing.Point(1, 226)
        Me.cboDoubleOrder.Margin = New System.Windows.Forms.Padding(0)
        Me.cboDoubleOrder.MaxDropDownItems = 12
        Me.cboDoubleOrder.Name = "cboDoubleOrder"
        Me.cboDoubleOrder.Size = New System.Drawing.Size(473, 21)
        Me.cboDoubleOrder.TabIndex = 56
        Me.cboDoubleOrder.Text = "                                                                             ----------------------- Double Order -----------------------------"
        Me.cboDoubleOrder.ValueMember = "ShortName"
        '
        'cboOrder
        '
        Me.cboOrder.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboOrder.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tblControls.SetColumnSpan(Me.cboOrder, 4)
        Me.cboOrder.DisplayMember = "LongName"
        Me.cboOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboOrder.Location = New System.Drawing.Point(1, 26)
        Me.cboOrder.Margin = New System.Windows.Forms.Padding(0)
        Me.cboOrder.MaxDropDownItems = 12
        Me.cboOrder.Name = "cboOrder"
        Me.cboOrder.Size = New System.Drawing.Size(473, 21)
        Me.cboOrder.TabIndex = 0
        Me.cboOrder.ValueMember = "ShortName"
        '
        'lblOrder
        '
        Me.lblOrder.AutoSize = True
        Me.lblOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOrder.Location = New System.Drawing.Point(4, 1)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Padding = New System.Windows.Forms.Padding(20, 5, 0, 0)
        Me.lblOrder.Size = New System.Drawing.Size(56, 24)
        Me.lblOrder.TabIndex = 35
        Me.lblOrder.Text = "Order:"
        '
        'lblControl1
        '
        Me.lblControl1.AutoSize = True
        Me.lblControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl1.Location = New System.Drawing.Point(478, 1)
        Me.lblControl1.Name = "lblControl1"
        Me.lblControl1.Size = New System.Drawing.Size(130, 24)
        Me.lblControl1.TabIndex = 37
        Me.lblControl1.Text = "-"
        Me.lblControl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl2
        '
        Me.lblControl2.AutoSize = True
        Me.lblControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl2.Location = New System.Drawing.Point(615, 1)
        Me.lblControl2.Name = "lblControl2"
        Me.lblControl2.Size = New System.Drawing.Size(131, 24)
        Me.lblControl2.TabIndex = 38
        Me.lblControl2.Text = "-"
        Me.lblControl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl3
        '
        Me.lblControl3.AutoSize = True
        Me.lblControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl3.Location = New System.Drawing.Point(67, 51)
        Me.lblControl3.Name = "lblControl3"
        Me.lblControl3.Size = New System.Drawing.Size(130, 24)
        Me.lblControl3.TabIndex = 39
        Me.lblControl3.Text = "-"
        Me.lblControl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl4
        '
        Me.lblControl4.AutoSize = True
        Me.lblControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl4.Location = New System.Drawing.Point(204, 51)
        Me.lblControl4.Name = "lblControl4"
        Me.lblControl4.Size = New System.Drawing.Size(130, 24)
        Me.lblControl4.TabIndex = 40
        Me.lblControl4.Text = "-"
        Me.lblControl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl5
        '
        Me.lblControl5.AutoSize = True
        Me.lblControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl5.Location = New System.Drawing.Point(341, 51)
        Me.lblControl5.Name = "lblControl5"
        Me.lblControl5.Size = New System.Drawing.Size(130, 24)
        Me.lblControl5.TabIndex = 41
        Me.lblControl5.Text = "-"
        Me.lblControl5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl6
        '
        Me.lblControl6.AutoSize = True
        Me.lblControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl6.Location = New System.Drawing.Point(478, 51)
        Me.lblControl6.Name = "lblControl6"
        Me.lblControl6.Size = New System.Drawing.Size(130, 24)
        Me.lblControl6.TabIndex = 42
        Me.lblControl6.Text = "-"
        Me.lblControl6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl7
        '
        Me.lblControl7.AutoSize = True
        Me.lblControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl7.Location = New System.Drawing.Point(615, 51)
        Me.lblControl7.Name = "lblControl7"
        Me.lblControl7.Size = New System.Drawing.Size(131, 24)
        Me.lblControl7.TabIndex = 43
        Me.lblControl7.Text = "-"
        Me.lblControl7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl8
        '
        Me.lblControl8.AutoSize = True
        Me.lblControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl8.Location = New System.Drawing.Point(67, 101)
        Me.lblControl8.Name = "lblControl8"
        Me.lblControl8.Size = New System.Drawing.Size(130, 24)
        Me.lblControl8.TabIndex = 44
        Me.lblControl8.Text = "-"
        Me.lblControl8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl9
        '
        Me.lblControl9.AutoSize = True
        Me.lblControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl9.Location = New System.Drawing.Point(204, 101)
        Me.lblControl9.Name = "lblControl9"
        Me.lblControl9.Size = New System.Drawing.Size(130, 24)
        Me.lblControl9.TabIndex = 45
        Me.lblControl9.Text = "-"
        Me.lblControl9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl10
        '
        Me.lblControl10.AutoSize = True
        Me.lblControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl10.Location = New System.Drawing.Point(341, 101)
        Me.lblControl10.Name = "lblControl10"
        Me.lblControl10.Size = New System.Drawing.Size(130, 24)
        Me.lblControl10.TabIndex = 46
        Me.lblControl10.Text = "-"
        Me.lblControl10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl11
        '
        Me.lblControl11.AutoSize = True
        Me.lblControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl11.Location = New System.Drawing.Point(478, 101)
        Me.lblControl11.Name = "lblControl11"
        Me.lblControl11.Size = New System.Drawing.Size(130, 24)
        Me.lblControl11.TabIndex = 47
        Me.lblControl11.Text = "-"
        Me.lblControl11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl12
        '
        Me.lblControl12.AutoSize = True
        Me.lblControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl12.Location = New System.Drawing.Point(615, 101)
        Me.lblControl12.Name = "lblControl12"
        Me.lblControl12.Size = New System.Drawing.Size(131, 24)
        Me.lblControl12.TabIndex = 48
        Me.lblControl12.Text = "-"
        Me.lblControl12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl13
        '
        Me.lblControl13.AutoSize = True
        Me.lblControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl13.Location = New System.Drawing.Point(67, 151)
        Me.lblControl13.Name = "lblControl13"
        Me.lblControl13.Size = New System.Drawing.Size(130, 24)
        Me.lblControl13.TabIndex = 49
        Me.lblControl13.Text = "-"
        Me.lblControl13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl14
        '
        Me.lblControl14.AutoSize = True
        Me.lblControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl14.Location = New System.Drawing.Point(204, 151)
        Me.lblControl14.Name = "lblControl14"
        Me.lblControl14.Size = New System.Drawing.Size(130, 24)
        Me.lblControl14.TabIndex = 50
        Me.lblControl14.Text = "-"
        Me.lblControl14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl15
        '
        Me.lblControl15.AutoSize = True
        Me.lblControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl15.Location = New System.Drawing.Point(341, 151)
        Me.lblControl15.Name = "lblControl15"
        Me.lblControl15.Size = New System.Drawing.Size(130, 24)
        Me.lblControl15.TabIndex = 51
        Me.lblControl15.Text = "-"
        Me.lblControl15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl16
        '
        Me.lblControl16.AutoSize = True
        Me.lblControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl16.Location = New System.Drawing.Point(478, 151)
        Me.lblControl16.Name = "lblControl16"
        Me.lblControl16.Size = New System.Drawing.Size(130, 24)
        Me.lblControl16.TabIndex = 52
        Me.lblControl16.Text = "-"
        Me.lblControl16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControl17
        '
        Me.lblControl17.AutoSize = True
        Me.lblControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl17.Location = New System.Drawing.Point(615, 151)
        Me.lblControl17.Name = "lblControl17"
        Me.lblControl17.Size = New System.Drawing.Size(131, 24)
        Me.lblControl17.TabIndex = 53
        Me.lblControl17.Text = "-"
        Me.lblControl17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboControl1
        '
        Me.cboControl1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl1.FormattingEnabled = True
        Me.cboControl1.Location = New System.Drawing.Point(475, 26)
        Me.cboControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl1.Name = "cboControl1"
        Me.cboControl1.Size = New System.Drawing.Size(136, 21)
        Me.cboControl1.Sorted = True
        Me.cboControl1.TabIndex = 1
        Me.cboControl1.Tag = "1"
        Me.cboControl1.Visible = False
        '
        'cboControl2
        '
        Me.cboControl2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl2.FormattingEnabled = True
        Me.cboControl2.Location = New System.Drawing.Point(612, 26)
        Me.cboControl2.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl2.Name = "cboControl2"
        Me.cboControl2.Size = New System.Drawing.Size(137, 21)
        Me.cboControl2.Sorted = True
        Me.cboControl2.TabIndex = 2
        Me.cboControl2.Tag = "2"
        Me.cboControl2.Visible = False
        '
        'cboControl3
        '
        Me.cboControl3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl3.FormattingEnabled = True
        Me.cboControl3.Location = New System.Drawing.Point(64, 76)
        Me.cboControl3.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl3.Name = "cboControl3"
        Me.cboControl3.Size = New System.Drawing.Size(136, 21)
        Me.cboControl3.Sorted = True
        Me.cboControl3.TabIndex = 3
        Me.cboControl3.Tag = "3"
        Me.cboControl3.Visible = False
        '
        'cboControl4
        '
        Me.cboControl4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl4.FormattingEnabled = True
        Me.cboControl4.Location = New System.Drawing.Point(201, 76)
        Me.cboControl4.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl4.Name = "cboControl4"
        Me.cboControl4.Size = New System.Drawing.Size(136, 21)
        Me.cboControl4.Sorted = True
        Me.cboControl4.TabIndex = 4
        Me.cboControl4.Tag = "4"
        Me.cboControl4.Visible = False
        '
        'cboControl5
        '
        Me.cboControl5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl5.FormattingEnabled = True
        Me.cboControl5.Location = New System.Drawing.Point(338, 76)
        Me.cboControl5.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl5.Name = "cboControl5"
        Me.cboControl5.Size = New System.Drawing.Size(136, 21)
        Me.cboControl5.Sorted = True
        Me.cboControl5.TabIndex = 5
        Me.cboControl5.Tag = "5"
        Me.cboControl5.Visible = False
        '
        'cboControl6
        '
        Me.cboControl6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl6.FormattingEnabled = True
        Me.cboControl6.Location = New System.Drawing.Point(475, 76)
        Me.cboControl6.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl6.Name = "cboControl6"
        Me.cboControl6.Size = New System.Drawing.Size(136, 21)
        Me.cboControl6.Sorted = True
        Me.cboControl6.TabIndex = 6
        Me.cboControl6.Tag = "6"
        Me.cboControl6.Visible = False
        '
        'cboControl7
        '
        Me.cboControl7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl7.FormattingEnabled = True
        Me.cboControl7.Location = New System.Drawing.Point(612, 76)
        Me.cboControl7.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl7.Name = "cboControl7"
        Me.cboControl7.Size = New System.Drawing.Size(137, 21)
        Me.cboControl7.Sorted = True
        Me.cboControl7.TabIndex = 7
        Me.cboControl7.Tag = "7"
        Me.cboControl7.Visible = False
        '
        'cboControl8
        '
        Me.cboControl8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl8.FormattingEnabled = True
        Me.cboControl8.Location = New System.Drawing.Point(64, 126)
        Me.cboControl8.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl8.Name = "cboControl8"
        Me.cboControl8.Size = New System.Drawing.Size(136, 21)
        Me.cboControl8.Sorted = True
        Me.cboControl8.TabIndex = 8
        Me.cboControl8.Tag = "8"
        Me.cboControl8.Visible = False
        '
        'cboControl9
        '
        Me.cboControl9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl9.FormattingEnabled = True
        Me.cboControl9.Location = New System.Drawing.Point(201, 126)
        Me.cboControl9.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl9.Name = "cboControl9"
        Me.cboControl9.Size = New System.Drawing.Size(136, 21)
        Me.cboControl9.Sorted = True
        Me.cboControl9.TabIndex = 9
        Me.cboControl9.Tag = "9"
        Me.cboControl9.Visible = False
        '
        'cboControl10
        '
        Me.cboControl10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl10.FormattingEnabled = True
        Me.cboControl10.Location = New System.Drawing.Point(338, 126)
        Me.cboControl10.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl10.Name = "cboControl10"
        Me.cboControl10.Size = New System.Drawing.Size(136, 21)
        Me.cboControl10.Sorted = True
        Me.cboControl10.TabIndex = 10
        Me.cboControl10.Tag = "10"
        Me.cboControl10.Visible = False
        '
        'cboControl11
        '
        Me.cboControl11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl11.FormattingEnabled = True
        Me.cboControl11.Location = New System.Drawing.Point(475, 126)
        Me.cboControl11.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl11.Name = "cboControl11"
        Me.cboControl11.Size = New System.Drawing.Size(136, 21)
        Me.cboControl11.Sorted = True
        Me.cboControl11.TabIndex = 11
        Me.cboControl11.Tag = "11"
        Me.cboControl11.Visible = False
        '
        'cboControl12
        '
        Me.cboControl12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl12.FormattingEnabled = True
        Me.cboControl12.Location = New System.Drawing.Point(612, 126)
        Me.cboControl12.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl12.Name = "cboControl12"
        Me.cboControl12.Size = New System.Drawing.Size(137, 21)
        Me.cboControl12.Sorted = True
        Me.cboControl12.TabIndex = 12
        Me.cboControl12.Tag = "12"
        Me.cboControl12.Visible = False
        '
        'cboControl13
        '
        Me.cboControl13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl13.FormattingEnabled = True
        Me.cboControl13.Location = New System.Drawing.Point(64, 176)
        Me.cboControl13.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl13.Name = "cboControl13"
        Me.cboControl13.Size = New System.Drawing.Size(136, 21)
        Me.cboControl13.Sorted = True
        Me.cboControl13.TabIndex = 13
        Me.cboControl13.Tag = "13"
        Me.cboControl13.Visible = False
        '
        'cboControl14
        '
        Me.cboControl14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl14.FormattingEnabled = True
        Me.cboControl14.Location = New System.Drawing.Point(201, 176)
        Me.cboControl14.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl14.Name = "cboControl14"
        Me.cboControl14.Size = New System.Drawing.Size(136, 21)
        Me.cboControl14.Sorted = True
        Me.cboControl14.TabIndex = 14
        Me.cboControl14.Tag = "14"
        Me.cboControl14.Visible = False
        '
        'cboControl15
        '
        Me.cboControl15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl15.FormattingEnabled = True
        Me.cboControl15.Location = New System.Drawing.Point(338, 176)
        Me.cboControl15.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl15.Name = "cboControl15"
        Me.cboControl15.Size = New System.Drawing.Size(136, 21)
        Me.cboControl15.Sorted = True
        Me.cboControl15.TabIndex = 15
        Me.cboControl15.Tag = "15"
        Me.cboControl15.Visible = False
        '
        'cboControl16
        '
        Me.cboControl16.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl16.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl16.FormattingEnabled = True
        Me.cboControl16.Location = New System.Drawing.Point(475, 176)
        Me.cboControl16.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl16.Name = "cboControl16"
        Me.cboControl16.Size = New System.Drawing.Size(136, 21)
        Me.cboControl16.Sorted = True
        Me.cboControl16.TabIndex = 16
        Me.cboControl16.Tag = "16"
        Me.cboControl16.Visible = False
        '
        'cboControl17
        '
        Me.cboControl17.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl17.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboControl17.FormattingEnabled = True
        Me.cboControl17.Location = New System.Drawing.Point(612, 176)
        Me.cboControl17.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl17.Name = "cboControl17"
        Me.cboControl17.Size = New System.Drawing.Size(137, 21)
        Me.cboControl17.Sorted = True
        Me.cboControl17.TabIndex = 17
        Me.cboControl17.Tag = "17"
        Me.cboControl17.Visible = False
        '
        'butSingle
        '
        Me.butSingle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butSingle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSingle.Location = New System.Drawing.Point(1, 376)
        Me.butSingle.Margin = New System.Windows.Forms.Padding(0)
        Me.butSingle.Name = "butSingle"
        Me.butSingle.Size = New System.Drawing.Size(62, 24)
        Me.butSingle.TabIndex = 72
        Me.butSingle.TabStop = False
        Me.butSingle.Text = "Single Order"
        Me.butSingle.UseVisualStyleBackColor = True
        '
        'EditBlockDouble
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblControls)
        Me.Name = "EditBlockDouble"
        Me.Size = New System.Drawing.Size(750, 400)
        Me.tblControls.ResumeLayout(False)
        Me.tblControls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblControls As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents lblControl1 As System.Windows.Forms.Label
    Friend WithEvents lblControl2 As System.Windows.Forms.Label
    Friend WithEvents lblControl3 As System.Windows.Forms.Label
    Friend WithEvents lblControl4 As System.Windows.Forms.Label
    Friend WithEvents lblControl5 As System.Windows.Forms.Label
    Friend WithEvents lblControl6 As System.Windows.Forms.Label
    Friend WithEvents lblControl7 As System.Windows.Forms.Label
    Friend WithEvents lblControl8 As System.Windows.Forms.Label
    Friend WithEvents lblControl9 As System.Windows.Forms.Label
    Friend WithEvents lblControl10 As System.Windows.Forms.Label
    Friend WithEvents lblControl11 As System.Windows.Forms.Label
    Friend WithEvents lblControl12 As System.Windows.Forms.Label
    Friend WithEvents lblControl13 As System.Windows.Forms.Label
    Friend WithEvents lblControl14 As System.Windows.Forms.Label
    Friend WithEvents lblControl15 As System.Windows.Forms.Label
    Friend WithEvents lblControl16 As System.Windows.Forms.Label
    Friend WithEvents lblControl17 As System.Windows.Forms.Label
    Friend WithEvents cboControl1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl17 As System.Windows.Forms.ComboBox
    Friend WithEvents butSingle As System.Windows.Forms.Button
    Friend WithEvents lblControl18 As System.Windows.Forms.Label
    Friend WithEvents lblControl19 As System.Windows.Forms.Label
    Friend WithEvents lblControl20 As System.Windows.Forms.Label
    Friend WithEvents lblControl21 As System.Windows.Forms.Label
    Friend WithEvents lblControl22 As System.Windows.Forms.Label
    Friend WithEvents lblControl23 As System.Windows.Forms.Label
    Friend WithEvents lblControl24 As System.Windows.Forms.Label
    Friend WithEvents cboControl18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl25 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl20 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl30 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl28 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl26 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl27 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl29 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboControl34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboDoubleOrder As System.Windows.Forms.ComboBox
    Friend WithEvents lblControl26 As System.Windows.Forms.Label
    Friend WithEvents lblControl25 As System.Windows.Forms.Label
    Friend WithEvents lblControl27 As System.Windows.Forms.Label
    Friend WithEvents lblControl28 As System.Windows.Forms.Label
    Friend WithEvents lblControl29 As System.Windows.Forms.Label
    Friend WithEvents lblControl30 As System.Windows.Forms.Label
    Friend WithEvents lblControl33 As System.Windows.Forms.Label
    Friend WithEvents lblControl34 As System.Windows.Forms.Label
    Friend WithEvents lblControl32 As System.Windows.Forms.Label
    Friend WithEvents lblControl31 As System.Windows.Forms.Label
    Friend WithEvents butHelp As System.Windows.Forms.Button
    Friend WithEvents cboOrder As VOEP.NoWheelComboBox

End Class
