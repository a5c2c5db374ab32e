Public Class ChangeCountry

#Region "Private classes"
    ''' <summary>
    ''' The calling Manage screen; the accepted country name is written back to it.
    ''' </summary>
    Private pvtOpener As Manage
#End Region
    ''' <summary>
    ''' Method New
    ''' </summary>
    ''' <param name="Opener"></param>
    ''' <remarks></remarks>
    Sub New(ByVal Opener As Manage)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pvtOpener = Opener

    End Sub
    ''' <summary>
    ''' Handles Form Load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ChangeCountry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Populate the country table
        If Me.VOEPDataSet.Countries.Rows.Count = 0 Then Me.CountriesTableAdapter.Fill(Me.VOEPDataSet.Countries)
        'Populate the possible countries.
        cboCountry.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ' Suggestions come from Helper.CountryAutoCompleteList, the list the Validating handler
        ' checks, rather than from the bound Countries table.
        cboCountry.AutoCompleteSource = AutoCompleteSource.CustomSource
        cboCountry.AutoCompleteCustomSource = Helper.CountryAutoCompleteList


    End Sub
    ''' <summary>
    ''' Handles when control loses focus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboCountry_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboCountry.Validating

        ' Check that the entry is one of the known countries
        If Not Helper.CountryAutoCompleteList.Contains(cboCountry.Text) Then
            MessageBox.Show(sender.Text.ToString & " is not a valid value for this field.", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Cancelling keeps focus in the combo, so the OK click is not processed until a listed
            ' country is entered.
            e.Cancel = True
            ' Selecting the whole entry lets the next keystrokes replace it.
            sender.Select(0, sender.Text.Length)
        End If

    End Sub
    ''' <summary>
    ''' Handles Control Lose Focus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboCountry_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCountry.Validated

        ' This runs only after Validating passed, so the opener receives only a listed country
        ' name.
        pvtOpener.strNewCountryName = cboCountry.Text

    End Sub
    ''' <summary>
    ''' Handles OK Button Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub butOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOK.Click

        Me.Close()

    End Sub
End Class
