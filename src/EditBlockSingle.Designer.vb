<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditBlockSingle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditBlockSingle))
        Me.tblControls = New System.Windows.Forms.TableLayoutPanel
        Me.butHelp = New System.Windows.Forms.Button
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
        Me.butDouble = New System.Windows.Forms.Button
        Me.cboOrder = New VOEP.NoWheelComboBox
        Me.tblControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblControls
        '
        Me.tblControls.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblControls.ColumnCount = 6
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.424909!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31502!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31502!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31502!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31502!))
        Me.tblControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.31502!))
        Me.tblControls.Controls.Add(Me.butHelp, 1, 0)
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
        Me.tblControls.Controls.Add(Me.butDouble, 0, 7)
        Me.tblControls.Controls.Add(Me.cboOrder, 0, 1)
        Me.tblControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblControls.Location = New System.Drawing.Point(0, 0)
        Me.tblControls.Margin = New System.Windows.Forms.Padding(0)
        Me.tblControls.Name = "tblControls"
        Me.tblControls.RowCount = 8
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tblControls.Size = New System.Drawing.Size(750, 200)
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
        Me.butHelp.TabIndex = 19
        Me.butHelp.TabStop = False
        Me.butHelp.UseVisualStyleBackColor = True
        '
        'lblOrder
        '
        Me.lblOrder.AutoSize = True
        Me.lblOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOrder.Location = New System.Drawing.Point(4, 1)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Padding = New System.Windows.Forms.Padding(20, 5, 0, 0)
        Me.lblOrder.Size = New System.Drawing.Size(56, 24)
        Me.lblOrder.TabIndex = 18
        Me.lblOrder.Text = "Order:"
        '
        'lblControl1
        '
        Me.lblControl1.AutoSize = True
        Me.lblControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControl1.Location = New System.Drawing.Point(478, 1)
        Me.lblControl1.Name = "lblControl1"
        Me.lblControl1.Size = New System.Drawing.Size(130, 24)
        Me.lblControl1.TabIndex = 20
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
        Me.lblControl2.TabIndex = 21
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
        Me.lblControl3.TabIndex = 22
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
        Me.lblControl4.TabIndex = 23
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
        Me.lblControl5.TabIndex = 24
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
        Me.lblControl6.TabIndex = 25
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
        Me.lblControl7.TabIndex = 26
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
        Me.lblControl8.TabIndex = 27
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
        Me.lblControl9.TabIndex = 28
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
        Me.lblControl10.TabIndex = 29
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
        Me.lblControl11.TabIndex = 30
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
        Me.lblControl12.TabIndex = 31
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
        Me.lblControl13.TabIndex = 32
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
        Me.lblControl14.TabIndex = 33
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
        Me.lblControl15.TabIndex = 34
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
        Me.lblControl16.TabIndex = 35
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
        Me.lblControl17.TabIndex = 36
        Me.lblControl17.Text = "-"
        Me.lblControl17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboControl1
        '
        Me.cboControl1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboControl1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboControl1.Dock = System.Windows.Forms.DockStyle.Fill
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
        Me.cboControl17.Location = New System.Drawing.Point(612, 176)
        Me.cboControl17.Margin = New System.Windows.Forms.Padding(0)
        Me.cboControl17.Name = "cboControl17"
        Me.cboControl17.Size = New System.Drawing.Size(137, 21)
        Me.cboControl17.Sorted = True
        Me.cboControl17.TabIndex = 17
        Me.cboControl17.Tag = "17"
        Me.cboControl17.Visible = False
        '
        'butDouble
        '
        Me.butDouble.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butDouble.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDouble.Location = New System.Drawing.Point(1, 176)
        Me.butDouble.Margin = New System.Windows.Forms.Padding(0)
        Me.butDouble.Name = "butDouble"
        Me.butDouble.Size = New System.Drawing.Size(62, 24)
        Me.butDouble.TabIndex = 37
        Me.butDouble.TabStop = False
        Me.butDouble.Text = "Double Order"
        Me.butDouble.UseVisualStyleBackColor = True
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
        '
        'EditBlockSingle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblControls)
        Me.Name = "EditBlockSingle"
        Me.Size = New System.Drawing.Size(750, 200)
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
    Friend WithEvents butDouble As System.Windows.Forms.Button
    Friend WithEvents butHelp As System.Windows.Forms.Button
    Friend WithEvents cboOrder As VOEP.NoWheelComboBox

End Class
