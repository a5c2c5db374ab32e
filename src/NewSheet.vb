''' <summary>
''' Dialog that collects a new order sheet's country, tech, game, turn and account, checks each
''' field, and passes the choices back through the NewOrderSheetInfo given to the constructor. Load
''' fills the country list from CountriesTable and sets defaults from My.Settings, and a country
''' change rebuilds the tech list from that country's Tech column. Each Validating handler keeps
''' focus on a bad field, and butOK_Click runs them all through ValidateChildren before it builds
''' the sheet name, fills SheetInfo and stores the turn and sheet name in My.Settings.
''' </summary>
Public Class NewSheet
    Private x As Short
    Private SheetInfo As NewOrderSheetInfo

    Sub New(ByRef SheetInfo As NewOrderSheetInfo)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' butOK_Click later writes the chosen values into this stored object.
        Me.SheetInfo = SheetInfo

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub NewSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboTech.SelectedIndex = 0

        cboCountry.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cboCountry.AutoCompleteSource = AutoCompleteSource.CustomSource
        cboCountry.AutoCompleteCustomSource = CountryAutoCompleteList

        'load combobox items
        Dim CountryArr() = CountriesTable.Select
        ' Items go in the order Select returns the rows, and cboCountry_SelectedIndexChanged reads
        ' CountriesTable.Rows by combo index, so the two orders must line up.
        For x = 0 To UBound(CountryArr, 1)
            cboCountry.Items.Add(CountryArr(x)(0))
        Next

        'load defaults
        cboCountry.Text = My.Settings.DefaultCountry
        ' Country is set first because a country selection can rebuild cboTech's items through
        ' cboCountry_SelectedIndexChanged, and the tech default must be applied after that.
        cboTech.Text = My.Settings.DefaultTech
        updGame.Value = My.Settings.DefaultGame
        ' The suggested turn is one past the last one saved, and butOK_Click stores the new turn,
        ' so each opening of the dialog moves the suggestion on.
        updTurn.Value = My.Settings.LatestTurn + 1
        txtAccount.Text = My.Settings.Account

    End Sub

    Private Sub cboCountry_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboCountry.Validating
        'make sure value is valid
        If CountryAutoCompleteList.Contains(CorrectCasing("NAT", sender.Text)) = False Then
            MessageBox.Show(sender.Text & " is not a valid value for this field.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Cancelling keeps focus in the box, and selecting all of its text lets the user
            ' retype at once.
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
            Exit Sub
        End If

        ' The text is replaced by its CorrectCasing form, which the Contains check above just
        ' found in CountryAutoCompleteList.
        sender.Text = CorrectCasing("NAT", sender.Text)
    End Sub

    Private Sub cboTech_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboTech.Validating
        ' These four names match the list built for a "Free" country in
        ' cboCountry_SelectedIndexChanged.
        If Not (cboTech.Text = "American" Or cboTech.Text = "British" Or cboTech.Text = "German" Or cboTech.Text = "Russian") Then
            MessageBox.Show(sender.Text & " is not a valid value for this field.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        End If
    End Sub

    Private Sub txtAccount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAccount.Validating
        'make sure value is valid
        If Not IsNumeric(sender.Text) Then
            MessageBox.Show(sender.Text & " is not a valid value for this field.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        ElseIf CDbl(sender.Text) > Integer.MaxValue OrElse CDbl(sender.Text) < Integer.MinValue OrElse Not sender.Text = CInt(sender.Text) Then
            ' A number past the Integer range is refused before CInt, which would overflow.
            MessageBox.Show(sender.Text & " is not a valid value for this field.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
            Exit Sub
        End If
    End Sub

    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCountry.SelectedIndexChanged
        Dim Tech As String

        'local var for holding selection
        If cboCountry.SelectedIndex < 0 Then
            ' Setting the index inside this handler raises the event again; either way the code
            ' below always works from a non-negative index.
            cboCountry.SelectedIndex = 0
        End If

        ' The combo index is used directly as a row index into CountriesTable.
        Tech = CountriesTable.Rows(cboCountry.SelectedIndex).Item("Tech")

        Select Case Tech
            ' "Free" opens all four techs, and any other Tech value becomes the only item, so
            ' cboTech_Validating's list must keep these names in step.
            Case "Free"
                cboTech.Items.Clear()
                cboTech.Items.Add("American")
                cboTech.Items.Add("British")
                cboTech.Items.Add("German")
                cboTech.Items.Add("Russian")
                cboTech.SelectedIndex = 0
            Case Else
                cboTech.Items.Clear()
                cboTech.Items.Add(Tech)
                cboTech.SelectedIndex = 0
        End Select
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click

        ' ValidateChildren runs every Validating handler above and returns False if any of them
        ' cancels, so nothing is saved then.
        If ValidateChildren() = True Then
            updGame.Value = ShownNumber(updGame)
            updTurn.Value = ShownNumber(updTurn)

            'create sheet name and save info
            Dim Sheet() = CountriesTable.Select("Country = '" & cboCountry.Text & "'"), SheetName As String = Sheet(0)(2), Filter As String

            ' Sheet name is the country's third column, the game padded to three digits, "TP",
            ' then the turn padded to three digits, as OrderSheet names the sheet's table. For example
            ' game 7, turn 3 gives the prefix plus "007TP003".
            If updGame.Value < 100 Then
                SheetName &= "0"
            End If

            If updGame.Value < 10 Then
                SheetName &= "0"
            End If

            SheetName &= updGame.Value & "TP"

            ' For turn 45 only this test holds, giving "045"; turn 120 gets no padding.
            If updTurn.Value < 100 Then
                SheetName &= "0"
            End If

            If updTurn.Value < 10 Then
                SheetName &= "0"
            End If
            SheetName &= updTurn.Value

            SheetInfo.Account = txtAccount.Text
            SheetInfo.Game = updGame.Value
            SheetInfo.Country = cboCountry.Text
            SheetInfo.Tech = cboTech.Text
            SheetInfo.Turn = updTurn.Value

            ' The country's Code column is looked up with the same filter form as the sheet-name
            ' lookup above.
            If SheetInfo.Country <> "" Then
                Filter = "Country = '" & SheetInfo.Country & "'"
                Sheet = CountriesTable.Select(Filter)
                SheetInfo.CountryCode = Sheet(0)("Code")
            End If

            'save location as default and to be loaded
            My.Settings.LatestTurn = updTurn.Value
            My.Settings.LastSheet = SheetName

            'return
            Me.DialogResult = DialogResult.OK
            Me.Close()

        End If

    End Sub

End Class
