Imports System.Linq

''' <summary>
''' The rules a sheet rests on: numbering, moving, inserting and removing orders, export's limits,
''' and the casing and lists the Helper module builds from the reference tables.
''' </summary>
Public Class SheetRulesTests

    ''' <summary>
    ''' Resets the data and settings, then starts the program so the reference tables are filled.
    ''' The order count is set before the start, and every test that uses this relies on a new sheet
    ''' holding exactly that many orders.
    ''' </summary>
    Private Function Sheet(ByVal OrderCount As Integer, Optional ByVal Turn As Short = 1) As OrderSheet
        Fresh()
        Settings.DefaultOrders = OrderCount
        StartProgram()
        Return New OrderSheet(New NewOrderSheetInfo With {.Account = 42, .Game = 7, .Country = "Brevania", .Turn = Turn, .Tech = "British"})
    End Function

    ''' <summary>
    ''' Reads each order's number in list order, so a gap in the result shows where a double order
    ''' took two numbers.
    ''' </summary>
    Private Function Numbers(ByVal Target As OrderSheet) As Integer()
        Return Target.Orders.Cast(Of Order).Select(Function(o) CInt(o.OrderNumber)).ToArray
    End Function

    <Fact>
    Public Sub ADoubleOrderTakesTwoNumbers()
        Dim Target As OrderSheet = Sheet(4)
        Assert.Equal({1, 2, 3, 4}, Numbers(Target))
        CType(Target.Orders(1), Order).DoubleOrder = True
        ' The second order now takes numbers 2 and 3, so each order after it moves up by one: 1,
        ' 2, 3, 4 becomes 1, 2, 4, 5.
        Assert.Equal({1, 2, 4, 5}, Numbers(Target))
        Assert.Equal(1, Target.CountDoubleOrders)
        ' Both names come from the sheet info. The table name is the first five letters of the
        ' country in upper case, game 7 padded to 007, and turn 1 padded to 001.
        Assert.Equal("BREVA007TP001", Target.TableName)
        Assert.Equal("BREVA7.TRN", Target.OutputFilePath)
    End Sub

    <Fact>
    Public Sub MovingAnOrderShiftsThoseBetween()
        Dim Target As OrderSheet = Sheet(5)
        Dim Orders() As Order = Target.Orders.Cast(Of Order).ToArray
        ' Moving the first order onto the fourth slides orders 1 to 3 up one place, and Index
        ' follows the moved order to 3.
        Target.MoveOrderTo(Orders(0), Orders(3))
        Assert.Equal({Orders(1), Orders(2), Orders(3), Orders(0), Orders(4)}, Target.Orders.Cast(Of Order))
        Assert.Equal(3, Target.Index)
        ' Moving up works the other way: the orders between shift down one. Numbering is then
        ' rebuilt as 1 to 5 in the new order.
        Target.MoveOrderTo(Orders(4), Orders(1))
        Assert.Equal({Orders(4), Orders(1), Orders(2), Orders(3), Orders(0)}, Target.Orders.Cast(Of Order))
        Assert.Equal({1, 2, 3, 4, 5}, Numbers(Target))
        Assert.True(Orders(4).Active)
    End Sub

    <Fact>
    Public Sub InsertAndRemoveAtTheEnds()
        Dim Target As OrderSheet = Sheet(3)
        Dim Last As Order = CType(Target.Orders(2), Order)
        Target.MoveLast()
        ' After the last order is removed, Index lands on the new last order, 1.
        Target.Remove()
        Assert.Equal(1, Target.Index)
        Assert.DoesNotContain(Last, Target.Orders.Cast(Of Order))
        Target.Insert(2)
        Assert.Equal({1, 2, 3}, Numbers(Target))
        Target.MoveFirst()
        Dim First As Order = CType(Target.Orders(0), Order)
        ' Without an argument, Insert puts the new order at the current index, 0. This pushes the
        ' old first order to 1, makes the new order active and marks the sheet changed.
        Target.Insert()
        Assert.Same(First, Target.Orders(1))
        Assert.True(CType(Target.Orders(0), Order).Active)
        Assert.True(Target.HasChanges)
        ' With four orders, a position past the end is clamped to index 3, and MoveNext from there
        ' wraps round to 0.
        Target.MoveTo(4)
        Assert.Equal(3, Target.Index)
        Target.MoveNext()
        Assert.Equal(0, Target.Index)
    End Sub

    <Fact>
    Public Sub ExportRefusesMoreOrdersThanTheTurnAllows()
        Dim Target As OrderSheet = Sheet(61, Turn:=24)
        Run(Sub() Target.Export(), Reply(DialogResult.OK))
        Assert.Equal({"You have entered 61 orders. You can only submit 60 orders in Tech Period 24."}, Messages)
        Target.Turn = 25
        ' Turn 25 allows more orders, and the double order makes 61 orders count as 62.
        CType(Target.Orders(0), Order).DoubleOrder = True
        Run(Sub() Target.Export(), Reply(DialogResult.No))
        Assert.Equal({"You have entered 62 orders. This is not a multiple of 30. Are you sure you want to export?"}, Messages)
        ' Leaves 29 orders, one of them double, so they count as 30, a multiple of 30. Export then
        ' only confirms the save. The message box is answered first, and the window after it gets
        ' Cancel.
        Target.Orders.RemoveRange(29, 32)
        Target.Turn = 49
        Run(Sub() Target.Export(), Reply(DialogResult.OK), OnForm(Of Form)(Sub(Dialog) Dialog.DialogResult = DialogResult.Cancel))
        Assert.Equal({"Orders saved succesfully."}, Messages)
    End Sub

    <Fact>
    Public Sub CasingFollowsTheKindOfName()
        Sheet(1)
        ' Only the first letter of each word is raised. A leading x, numbers and empty text stay
        ' as they are, and "SZO" names are put in upper case.
        Assert.Equal({"xNew Port", "New Port", "Fenwick Isles", "NEW PORT", "42", ""},
                     {CorrectCasing("CIT", "XNEW PORT"), CorrectCasing("PRO", "nEW pORT"), CorrectCasing("NAT", "fenwick isles"), CorrectCasing("SZO", "new port"), CorrectCasing("CIT", "42"), CorrectCasing("PRO", "")})
        Assert.Equal({"Eagle Rifles", "unknown unit"}, {CorrectCasing("DIT", "EAGLE RIFLES"), CorrectCasing("DIT", "unknown unit")})
        Assert.Equal({"xPort Arn", "Port Arn", "GREY SEA", "Fenwick Isles", "Lion Destroyer", "Bear Bombers", "LDB"},
                     {CheckCasing("xport arn"), CheckCasing("port arn"), CheckCasing("grey sea"), CheckCasing("FENWICK ISLES"), CheckCasing("lion destroyer"), CheckCasing("bear bombers"), CheckCasing("ldb")})
    End Sub

    <Fact>
    Public Sub ListsAreBuiltFromTheMapAndThePorts()
        Sheet(1)
        ' Removes duplicates and sorts ordinally, so the order of the lists doesn't matter.
        ' Ordinal sorting puts upper-case letters before a lower-case x, which is why the x names
        ' come last.
        Dim Items = Function(List As AutoCompleteStringCollection) List.Cast(Of String).Distinct.OrderBy(Function(s) s, StringComparer.Ordinal).ToArray
        Assert.Equal({"AMBER BAY", "GREY SEA", "STORM STRAIT"}, Items(SeaZoneAutoCompleteList))
        Assert.Equal({"Highcliff", "Northgate", "Port Arn", "Stonebridge", "Westmoor"}.Concat({"xNorthgate", "xPort Arn", "xStonebridge"}), Items(ProvPortAutoCompleteList))
        Assert.Equal({"xNorthgate", "xPort Arn", "xStonebridge"}, Items(PortCityAutoCompleteList))
        Assert.Contains("xRedford", CityAutoCompleteList.Cast(Of String))
        Assert.DoesNotContain("xGREY SEA", LocationAutoCompleteList.Cast(Of String))
        Assert.Equal(2, Items(DivisionAutoCompleteList).Count(Function(s) s.StartsWith("Lion")))
        ' The sheet was never saved, so its table doesn't exist yet.
        Assert.False(CheckIfTableExist("BREVA007TP001"))
    End Sub

End Class
