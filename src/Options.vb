''' <summary>
''' Option form that shows the default country, tech, game, account number, orders value and two
''' sheet flags from My.Settings and writes them back. Load fills the controls, and each Validating
''' handler blocks focus from leaving a field with a bad value. OK then runs validation and copies
''' the fields into the settings. The orders value is written whenever a radio button is checked,
''' not on OK.
''' </summary>
Public Class Options
    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The Countries table is filled only when it has no rows, so reopening the form does not
        ' query it again.
        If Me.VOEPDataSet.Countries.Rows.Count = 0 Then _
        Me.CountriesTableAdapter.Fill(Me.VOEPDataSet.Countries)

        'apply autocomplete to country
        Me.cboCountry.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.cboCountry.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.cboCountry.AutoCompleteCustomSource = CountryAutoCompleteList

        'get current values from settings
        cboCountry.Text = My.Settings.DefaultCountry
        cboTech.Text = My.Settings.DefaultTech
        updGame.Value = My.Settings.DefaultGame
        txtAccount.Text = My.Settings.Account
        cbxLoadOnStart.Checked = My.Settings.OpenLastSheet
        cbxLoadOnImport.Checked = My.Settings.SaveImportedSheet
        ' Only 30, 60, 90 and 120 match a radio button, so any other stored value leaves all four
        ' unchecked.
        Select Case My.Settings.DefaultOrders
            Case 30
                rad30.Checked = True
            Case 60
                rad60.Checked = True
            Case 90
                rad90.Checked = True
            Case 120
                rad120.Checked = True
        End Select

    End Sub

    Private Sub cboCountry_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboCountry.Validating
        ' The country must match an entry in the autocomplete list exactly; suggestions alone do
        ' not stop free text.
        If Not CountryAutoCompleteList.Contains(cboCountry.Text) Then
            MessageBox.Show(sender.Text & " is not a valid value for this field.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        End If
    End Sub

    Private Sub cboTech_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboTech.Validating
        ' Or evaluates all four comparisons, and the text is accepted only if it is one of these
        ' four names.
        If Not (cboTech.Text = "American" Or cboTech.Text = "British" Or cboTech.Text = "German" Or cboTech.Text = "Russian") Then
            MessageBox.Show(sender.Text & " is not a valid value for this field.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        End If
    End Sub

    Private Sub txtAccount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAccount.Validating
        If Not IsNumeric(sender.Text) Then
            MessageBox.Show(sender.Text & " is not a valid value for this field.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        ElseIf CDbl(sender.Text) > Integer.MaxValue OrElse CDbl(sender.Text) < Integer.MinValue OrElse Not sender.Text = CInt(sender.Text) Then
            ' A number past the Integer range is refused before CInt, which would overflow.
            MessageBox.Show(sender.Text & " is not a valid value for this field.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            sender.Select(0, sender.Text.Length)
        End If
    End Sub

    Private Sub butOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' Validate returns False when a Validating handler cancels, so nothing is saved and the
        ' form stays open.
        If Me.Validate Then
            My.Settings.DefaultCountry = cboCountry.Text
            My.Settings.DefaultTech = cboTech.Text
            My.Settings.DefaultGame = Convert.ToInt32(ShownNumber(updGame))
            ' This CInt is safe because txtAccount_Validating has already checked the number's
            ' range and form.
            My.Settings.Account = CInt(txtAccount.Text)
            My.Settings.OpenLastSheet = cbxLoadOnStart.Checked
            My.Settings.SaveImportedSheet = cbxLoadOnImport.Checked
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub rad30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad30.CheckedChanged
        ' Setting a radio button's Checked in Load also raises this handler, which writes the same
        ' value back.
        My.Settings.DefaultOrders = 30
    End Sub

    Private Sub rad60_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad60.CheckedChanged
        My.Settings.DefaultOrders = 60
    End Sub

    Private Sub rad90_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad90.CheckedChanged
        My.Settings.DefaultOrders = 90
    End Sub

    Private Sub rad120_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad120.CheckedChanged
        My.Settings.DefaultOrders = 120
    End Sub
End Class
