Public Class MDIParent

    Private m_ChildFormNumber As Integer


    ''' <summary>
    ''' Disclaimer Form 
    ''' </summary>
    Private Sub MDIParent_Shown() Handles Me.Shown
        ' The flag is saved right after the box is closed, so the disclaimer appears on the first
        ' run only. It is handled in Shown rather than Load so the box appears over the visible
        ' main window.
        If Not My.Settings.DisclaimerAgreed Then
            MessageBox.Show(My.Settings.DisclaimerText, _
                            "Disclaimer", MessageBoxButtons.OK, _
                            MessageBoxIcon.Asterisk)
            My.Settings.DisclaimerAgreed = True
            My.Settings.Save()
        End If
    End Sub


    Private Sub MDIParent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Debug mode: automatically clear buffer

#If DEBUG Then
        Debug.AutoFlush = True
#End If

        ' The reference tables are filled before anything else in Load, including reopening the
        ' last sheet.
        CreateHelper()
        InitOptions()
        ' Under Mono "Game: 12" is wider than the label's designed 70 pixels, and the label wraps it
        ' at the space, showing only "Game:". It is widened to fit the widest game, 999; on Windows
        ' that fits already, so the label keeps its designed width.
        sblGame.Width = Math.Max(sblGame.Width, TextRenderer.MeasureText("Game: 999", sblGame.Font).Width + sblGame.Padding.Horizontal)
        'Open last sheet option if not nothing
        If My.Settings.OpenLastSheet AndAlso _
            Not IsNothing(My.Settings.LastSheet) AndAlso CheckIfTableExist(My.Settings.LastSheet) Then
            ' Reached only when the option is on and the stored sheet name still exists as a
            ' table, so a deleted sheet is not reopened.
            Dim frmChild As New Main()
            frmChild.MyOrderSheet = SheetFactory.OpenSheet(My.Settings.LastSheet)

            ' A Nothing sheet, for example from a cancelled dialog, leaves the form unshown and
            ' the counter unchanged.
            If Not IsNothing(frmChild.MyOrderSheet) Then
                m_ChildFormNumber += 1
                frmChild.MdiParent = Me
                frmChild.UpdateScreen()
                frmChild.Show()
            Else
                frmChild = Nothing
            End If


        End If
    End Sub

#Region "LoadDatasets"

    ''' <summary>
    ''' Every table is filled before the autocomplete lists are built. With ClearBeforeFill set, a
    ''' repeated Fill replaces rows instead of appending them.
    ''' </summary>
    Private Sub CreateHelper()
        Me.BordersTableAdapter.Fill(BordersTable)
        Me.ControlOptionsTableAdapter.Fill(ControlOptionsTable)
        Me.CountriesTableAdapter.Fill(CountriesTable)
        Me.FerryTableAdapter.Fill(FerriesTable)
        Me.LabelsTableAdapter.Fill(LabelsTable)
        Me.OrdersTableAdapter.Fill(OrdersTable)
        Me.PortsTableAdapter.Fill(PortsTable)
        Me.TechTableAdapter.Fill(TechTable)
        Me.IndexTableAdapter.Fill(IndexTable)
        'Build Autfillcomplete Lists
        BuildAutoCompleteLists()
    End Sub
#End Region

#Region "GI Handler"

#Region "File menu"
    Private Sub mitNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitNew.Click, NewToolStripButton.Click
     
        Dim frmChild As New Main
        frmChild.MyOrderSheet = SheetFactory.CreateNewSheet
        If Not IsNothing(frmChild.MyOrderSheet) Then
            m_ChildFormNumber += 1
            frmChild.MdiParent = Me
            frmChild.Show()
        Else
            frmChild = Nothing
        End If
    End Sub

    Private Sub mitOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mitOpen.Click, OpenToolStripButton.Click
        Dim frmChild As New Main()
        frmChild.MyOrderSheet = SheetFactory.OpenSheet

        If Not IsNothing(frmChild.MyOrderSheet) Then
            m_ChildFormNumber += 1
            frmChild.MdiParent = Me
            frmChild.Show()
        Else
            frmChild = Nothing
        End If
    End Sub

    Private Sub mitImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitImport.Click, ImportToolStripButton.Click
        Dim frmChild As New Main()
        frmChild.MyOrderSheet = SheetFactory.ImportSheet

        If Not IsNothing(frmChild.MyOrderSheet) Then
            m_ChildFormNumber += 1
            frmChild.MdiParent = Me
            frmChild.UpdateScreen()
            frmChild.Show()
            ' The index is refilled after import, save and export so it lists the sheet just
            ' written. ClearBeforeFill keeps this from duplicating rows.
            Me.IndexTableAdapter.Fill(IndexTable)
        Else
            frmChild = Nothing
        End If
    End Sub

    Private Sub mitSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mitSave.Click, SaveToolStripButton.Click
        ' Every child created here is a Main, so the cast holds. With no active child it yields
        ' Nothing and the save is skipped.
        Dim activeChild As Main _
            = CType(Me.ActiveMdiChild, Main)
        If Not activeChild Is Nothing Then
            activeChild.MyOrderSheet.Save()
            Me.IndexTableAdapter.Fill(IndexTable)
        End If

    End Sub

    Private Sub mitExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitExport.Click, ExportToolStripButton.Click
        Dim activeChild As Main _
            = CType(Me.ActiveMdiChild, Main)
        If Not activeChild Is Nothing Then
            activeChild.MyOrderSheet.Export()
            Me.IndexTableAdapter.Fill(IndexTable)
        End If
    End Sub

    Private Sub mitManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitManage.Click, ManageToolStripButton.Click
        Dim MngForm As New Manage(ManageMode.Manage)
        MngForm.ShowDialog(Me)
    End Sub

    Private Sub mitCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitCloseAll.Click
        ' MdiChildren returns an array, so closing forms inside the loop does not disturb the
        ' iteration.
        For Each FrmMdiChild As Form In Me.MdiChildren
            FrmMdiChild.Close()
        Next
    End Sub


    Private Sub mitClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitClose.Click
        'Close Active MdichildForm
        Dim activeChild As Main _
            = CType(Me.ActiveMdiChild, Main)

        If Not activeChild Is Nothing Then
            Me.ActiveMdiChild.Close()
            m_ChildFormNumber -= 1
        End If

    End Sub

    ''' <summary>
    ''' The close box ends as File > Exit does: the editors are closed first. Under Mono, closing the
    ''' main window asks each editor (which disposes a changed sheet) and then still checks the
    ''' editors' fields against that sheet, before it asks again. So an editor that a refused field
    ''' keeps open keeps the main window open here, as the field's check does on Windows.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_CLOSE As Integer = &H10
        If m.Msg = WM_CLOSE Then
            mitCloseAll_Click(Me, EventArgs.Empty)
            If MdiChildren.Length > 0 Then Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub mitExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitExit.Click
        For Each FrmMdiChild As Form In Me.MdiChildren
            FrmMdiChild.Close()
            m_ChildFormNumber -= 1
        Next
        Me.Close()
    End Sub
#End Region

#Region "Window menu"
    Private Sub mitCascade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub mitTileVertical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub mitTileHorizontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
#End Region

#Region "Tools menu"
    Private Sub mitOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click, OptionsToolStripButton.Click
        ' Uses the Visual Basic default instance of the form, so the same Options form is shown
        ' each time.
        Options.ShowDialog(Me)
    End Sub

    Private Sub mitRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitRepeat.Click
        Dim activeChild As Main _
            = CType(Me.ActiveMdiChild, Main)
        ' Alt+R is handed only to a sheet form that is active. Under Mono, SendKeys drops the keys
        ' when no window is active, so the form's key handler is called directly.
        If Not activeChild Is Nothing Then
            activeChild.Main_KeyUp(activeChild, New KeyEventArgs(Keys.Alt Or Keys.R))
        End If
    End Sub

#End Region

#Region "Help menu"
    Private Sub mitHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click, IndexToolStripMenuItem.Click
        Help.ShowHelpIndex(Me, "Victory!.chm")
    End Sub

    Private Sub mitAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog(Me)
    End Sub

    Private Sub mitDisclaimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mitDisclaimer.Click
        MessageBox.Show(My.Settings.DisclaimerText, _
                                   "Disclaimer", MessageBoxButtons.OK, _
                                   MessageBoxIcon.Asterisk)
    End Sub

#End Region

#End Region
    
End Class
