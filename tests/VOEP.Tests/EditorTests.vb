Imports System.Linq
Public Class EditorTests

    <Fact>
    Public Sub EnteringAnOrderShowsItsFieldsAndChecksThem()
        Dim Editor As Main = NewSheetWindow(30)
        TypeInto(Editor, "cboOrder", "Rail Move")
        Dim Fields As UserControl = Block(Editor)
        Assert.Equal("City", Fields.Controls.Find("lblControl1", True)(0).Text)
        Assert.False(Fields.Controls.Find("cboControl2", True)(0).Visible)

        TypeInto(Editor, "cboControl1", "XNORTHGATE")
        Assert.Equal("xNorthgate", Editor.MyCurrentOrder.Arguments(1))
        Dim Destination As ComboBox = CType(Fields.Controls.Find("cboControl2", True)(0), ComboBox)
        Assert.True(Destination.Visible)
        Assert.Contains("xWestmoor", Destination.Items.Cast(Of Object).Select(Function(i) i.ToString))

        TypeInto(Editor, "cboControl2", "xRedford", Reply(DialogResult.OK))
        Assert.Equal({"xRedford is not a valid value for this field."}, Messages)
        Assert.Equal("xNorthgate", Editor.MyCurrentOrder.MyListBlockSingle.lblArgument1.Text)
    End Sub

End Class
