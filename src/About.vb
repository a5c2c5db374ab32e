''' <summary>
''' Fills an About dialog from the running assembly's metadata when the form loads, and closes it
''' when OK is clicked.
''' </summary>
Public NotInheritable Class About

#Region "Methods"

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        ' Set the title of the form.
        Dim ApplicationTitle As String
        ' An empty Title attribute falls back to the assembly name, so the caption still names the
        ' program.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ' GetFileNameWithoutExtension drops text after the last dot, so an assembly name like
            ' Tool.Core would show as Tool.
            ApplicationTitle = IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", ApplicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles OKButton.Click
        Me.Close()
    End Sub

#End Region

End Class
