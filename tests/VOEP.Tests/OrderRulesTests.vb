Imports System.Linq

''' <summary>
''' The rules an order rests on: argument checks by type, formats, field lists and the turn file's
''' record.
''' </summary>
Public Class OrderRulesTests

    ''' <summary>
    ''' The reference tables loaded, and a blank sheet of two orders for the given turn and tech.
    ''' </summary>
    Private Function Sheet(Optional ByVal Turn As Short = 1, Optional ByVal Tech As String = "American") As OrderSheet
        ' Fresh settings and two default orders keep the sheet small. StartProgram loads the
        ' reference tables that IsArgValid and the field lists consult.
        Fresh()
        Settings.DefaultOrders = 2
        StartProgram()
        Return New OrderSheet(New NewOrderSheetInfo With {.Account = 42, .Game = 1, .Country = "Aldoria", .Turn = Turn, .Tech = Tech})
    End Function

    Private Function FirstOrder(ByVal OrderSheet As OrderSheet, ByVal Name As String) As Order
        ' Setting OrderName picks the order whose formats and argument checks the test then
        ' exercises. An empty name leaves the order unset.
        Dim Result As Order = CType(OrderSheet.Orders(0), Order)
        Result.OrderName = Name
        Return Result
    End Function

    <Fact>
    Public Sub NumbersOptionsAndNamesAreCheckedByType()
        Dim Target As Order = FirstOrder(Sheet(), "")
        ' Check tests argument 1 with the last flag False, so an empty value is refused. With the
        ' flag True, as for "+CIT" below, an empty value passes.
        Dim Check = Function(Value As String, Type As String) Target.IsArgValid(1, Value, Type, False)
        ' The leading "+" or "?" does not stop the type from being read, as "+NUM" and "?ACT"
        ' show. NUM refuses the fraction 2.5.
        Assert.True(Check("3", "+NUM"))
        Assert.False(Check("2.5", "NUM"))
        ' Worked ranges: FID accepts 1 through 50 but not 0 or 51. OFR accepts 3000 but not 3500
        ' or 49000. TFR accepts 11000 but not 12000. GA stops at 12, while GN accepts 13 and GG
        ' accepts 36.
        Assert.Equal({False, True, True, False}, {Check("0", "FID"), Check("1", "FID"), Check("50", "FID"), Check("51", "FID")})
        Assert.True(Check("0", "NFS"))
        Assert.Equal({True, False, False}, {Check("3000", "OFR"), Check("3500", "OFR"), Check("49000", "OFR")})
        Assert.Equal({True, False}, {Check("11000", "TFR"), Check("12000", "TFR")})
        Assert.Equal({True, False, True, True}, {Check("12", "GA"), Check("13", "GA"), Check("13", "GN"), Check("36", "GG")})
        Assert.True(Check("attack", "?ACT"))
        Assert.False(Check("retreat", "ACT"))
        ' NAT and STR compare with exact case, so "brevania" and "STRIKE" fail. SLO accepts both
        ' cases. ANM takes ALL or a number but not a word. An unknown type such as XYZ is always
        ' refused.
        Assert.Equal({True, True, False}, {Check("Brevania", "NAT"), Check("UAE", "NAT"), Check("brevania", "NAT")})
        Assert.Equal({True, False}, {Check("Strike", "STR"), Check("STRIKE", "STR")})
        Assert.Equal({True, True}, {Check("strike", "SLO"), Check("GREY SEA", "SLO")})
        Assert.Equal({True, True, False}, {Check("ALL", "ANM"), Check("7", "ANM"), Check("most", "ANM")})
        Assert.False(Check("anything", "XYZ"))
        Assert.True(Target.IsArgValid(1, "", "+CIT", True))
        Assert.False(Target.IsArgValid(1, "", "+CIT", False))
    End Sub

    <Fact>
    Public Sub UnitTypesFollowTheSheetsTechAndTurn()
        ' Unit names depend on the sheet's tech and turn. With the American tech on turn 9, only
        ' "Eagle Rifles" passes as DIT. Another tech's prefix fails, and so does the same name
        ' under SHT. With the British tech on turn 10, Lion names pass as SHT and AGT.
        Dim Early As Order = FirstOrder(Sheet(Turn:=9), "")
        Assert.True(Early.IsArgValid(1, "Eagle Rifles", "DIT", False))
        Assert.False(Early.IsArgValid(1, "Eagle Tanks", "DIT", False))
        Assert.False(Early.IsArgValid(1, "Lion Rifles", "DIT", False))
        Assert.False(Early.IsArgValid(1, "Eagle Rifles", "SHT", False))
        Dim Late As Order = FirstOrder(Sheet(Turn:=10, Tech:="British"), "")
        Assert.True(Late.IsArgValid(1, "Lion Cruiser", "SHT", False))
        Assert.True(Late.IsArgValid(1, "Lion Bombers", "AGT", False))
    End Sub

    <Fact>
    Public Sub AdjacencyIsCheckedAgainstThePreviousArguments()
        ' Argument 2 is judged against argument 1, xNorthgate. CIA accepts the neighbour xWestmoor
        ' but not xRedford. PRA accepts a land place but not GREY SEA, which SZA and NCA both
        ' accept.
        Dim Target As Order = FirstOrder(Sheet(), "Patrol")
        Target.Arguments(1) = "xNorthgate"
        Assert.True(Target.IsArgValid(2, "xWestmoor", "CIA", False))
        Assert.False(Target.IsArgValid(2, "xRedford", "CIA", False))
        Assert.True(Target.IsArgValid(2, "Eastvale", "PRA", False))
        Assert.False(Target.IsArgValid(2, "GREY SEA", "PRA", False))
        Assert.True(Target.IsArgValid(2, "GREY SEA", "SZA", False))
        Assert.True(Target.IsArgValid(2, "GREY SEA", "NCA", False))
        ' The same place with the city mark toggled is next to itself; two back and three back.
        Assert.True(Target.IsArgValid(2, "Northgate", "LLA", False))
        Assert.False(Target.IsArgValid(2, "xNorthgate", "LLA", False))
        Assert.True(Target.IsArgValid(3, "Highcliff", "LLP", False))
        Assert.True(Target.IsArgValid(4, "xEastvale", "LPP", False))
        Assert.True(Target.IsArgValid(3, "xEastvale", "CAP", False))
        ' A ferry crossing counts for CFA only.
        Target.Arguments(1) = "xStonebridge"
        Assert.True(Target.IsArgValid(2, "xHighcliff", "CFA", False))
        Assert.False(Target.IsArgValid(2, "xHighcliff", "CIA", False))
        ' With no previous argument there is nothing to be adjacent to, so CIA refuses even a
        ' place it accepted before.
        Target.Arguments(1) = ""
        Assert.False(Target.IsArgValid(2, "xWestmoor", "CIA", False))
    End Sub

    <Fact>
    Public Sub FacilityCountDependsOnTheFacility()
        ' The allowed count in argument 2 follows the facility named in argument 1: CLAB allows 2
        ' but not 3, LDB allows 6, and FORT refuses even 1.
        Dim Target As Order = FirstOrder(Sheet(), "Special Operation")
        ' The box's Tag "2" ties it to argument 2. UpdateControl then fills it with the choices 1
        ' and 2 that CLAB allows.
        Dim Count As New ComboBox With {.Tag = "2"}
        Target.Arguments(1) = "CLAB"
        Assert.True(Target.IsArgValid(2, "2", "+NFD", False))
        Assert.False(Target.IsArgValid(2, "3", "+NFD", False))
        Target.UpdateControl(Count, New Label, "NFD19")
        Assert.Equal({"1", "2"}, Count.Items.Cast(Of Object).Select(Function(i) i.ToString))
        Target.Arguments(1) = "LDB"
        Assert.True(Target.IsArgValid(2, "6", "+NFD", False))
        Target.Arguments(1) = "FORT"
        Assert.False(Target.IsArgValid(2, "1", "+NFD", False))
    End Sub

    <Fact>
    Public Sub TemplatesFillTheirSlotsAndStarColumnsKeepThem()
        Dim Target As Order = FirstOrder(Sheet(), "Move Army")
        ' Only slot 1 has a format when the order is chosen. Slots 2 and 3 stay Nothing until an
        ' argument before them is filled and UpdateFormats is called for them.
        Assert.Equal("+LLO07", Target.Formats(1))
        Assert.Null(Target.Formats(2))
        Target.Arguments(1) = "Northgate"
        Target.UpdateFormats(2)
        Assert.Equal("?LLA08", Target.Formats(2))
        Assert.Null(Target.Formats(3))
        Target.Arguments(2) = "xEastvale"
        Target.UpdateFormats(3)
        Assert.Equal("?LLA08", Target.Formats(3))
        ' Slot 11 holds an empty string rather than Nothing: the order has no such argument.
        Assert.Equal("", Target.Formats(11))
        Assert.Equal("mov.htm", Target.HelpTopic)
    End Sub

    <Fact>
    Public Sub ConditionalFormatsTakeTheFirstAlternativeThatHolds()
        ' The format of argument 2 depends on the value of argument 1: 5, 15 and 30 select three
        ' different formats, and 40 selects none. Further on, argument 3 being ALL or a number
        ' chooses between two formats for argument 4.
        Dim Target As Order = FirstOrder(Sheet(), "Assign Group")
        Dim FormatFor = Function(Group As String)
                            Target.Arguments(1) = Group
                            Target.UpdateFormats(2)
                            Return Target.Formats(2)
                        End Function
        Assert.Equal({"+AIC49", "+NTS50", "+BTA65", Nothing}, {FormatFor("5"), FormatFor("15"), FormatFor("30"), FormatFor("40")})
        Target.Arguments(3) = "ALL"
        Target.UpdateFormats(4)
        Assert.Equal("?PER46", Target.Formats(4))
        Target.Arguments(3) = "7"
        Target.UpdateFormats(4)
        Assert.Equal("?NUN83", Target.Formats(4))
    End Sub

    <Fact>
    Public Sub ChangingTheOrderClearsArgumentsItDoesNotUse()
        ' Changing from Rail Move to Ferry sets the code FRY. It keeps argument 1, which Ferry
        ' also uses, and clears argument 3, which Ferry does not. Clearing the name empties the
        ' code and the arguments.
        Dim Target As Order = FirstOrder(Sheet(), "Rail Move")
        Target.Arguments(1) = "xNorthgate"
        Target.Arguments(3) = "4"
        Target.OrderName = "Ferry"
        Assert.Equal({"FRY", "xNorthgate", ""}, {Target.OrderCode, Target.Arguments(1), Target.Arguments(3)})
        Target.OrderName = ""
        Assert.Equal({"", ""}, {Target.OrderCode, Target.Arguments(1)})
    End Sub

    <Fact>
    Public Sub FieldListsFollowTheTypeAndThePreviousArgument()
        Dim Target As Order = FirstOrder(Sheet(), "Naval Move")
        Dim Field As New ComboBox With {.Tag = "2"}
        Dim Caption As New Label
        ' The host form is shown so that Visible reports the control's own state; an unshown
        ' parent would make it False anyway.
        Dim Host As New Form
        Host.Controls.AddRange({Field, Caption})
        Host.Show()
        ' With argument 1 still empty, the field is hidden.
        Target.UpdateControl(Field, Caption, "PSA14")
        Assert.False(Field.Visible)
        Target.Arguments(1) = "xPort Arn"
        ' Once argument 1 is the port, the field is shown with its caption. Its list holds only
        ' the places reachable from that port, sorted.
        Target.UpdateControl(Field, Caption, "PSA14")
        Assert.Equal("Next Sea or Port", Caption.Text)
        Assert.Equal({"AMBER BAY", "STORM STRAIT", "xNorthgate"}, Field.Items.Cast(Of Object).Select(Function(i) i.ToString))

        Target.Arguments(1) = "Westmoor"
        ' For LOA53 after Westmoor, the list holds places with and without the city mark, in
        ' ordinal order, so the marked names come last.
        Target.UpdateControl(Field, Caption, "LOA53")
        Assert.Equal({"AMBER BAY", "Northgate", "Port Arn", "Southmere", "xAMBER BAY", "xNorthgate", "xPort Arn", "xSouthmere", "xWestmoor"},
                     Field.Items.Cast(Of Object).Select(Function(i) i.ToString))

        Target.Arguments(2) = "stale"
        ' FID06 fills the 50 choices 1 through 50. The value "stale" is not among them, so
        ' argument 2 is cleared. The format "---" hides the field.
        Target.UpdateControl(Field, Caption, "FID06")
        Assert.Equal(50, Field.Items.Count)
        Assert.Equal("", Target.Arguments(2))
        Target.UpdateControl(Field, Caption, "---")
        Assert.False(Field.Visible)
        Host.Dispose()
    End Sub

    <Fact>
    Public Sub TheTurnFileRecordIsFixedWidthAndReadsBack()
        Dim Source As OrderSheet = Sheet()
        Dim Build As Order = FirstOrder(Source, "Build Air Unit")
        Build.Arguments(1) = "xNorthgate"
        Build.Arguments(2) = "Eagle Fighters"
        Dim Upgrade As Order = CType(Source.Orders(1), Order)
        Upgrade.OrderName = "Upgrade Air Unit"
        Upgrade.Arguments(1) = "Eagle Fighters"
        Upgrade.Arguments(2) = "12"

        ' Worked record for account 42, game 7, country ALDOR. It starts with "00042" and "00007",
        ' each padded to eight characters, then four NUL characters. Next come "aldor " and "bau
        ' " in six characters each, and then each argument in a sixteen-character field. The first
        ' 64 characters are laid out this way, and the rest up to 576 are spaces.
        Dim Record As String = Build.GetOutputText(42, 7, "ALDOR")
        Assert.Equal(576, Record.Length)
        Assert.Equal("00042   00007   " & New String(ChrW(0), 4) & "aldor bau   xnorthgate      Eagle Fighters  ", Record.Substring(0, 64))
        Assert.Equal(New String(" "c, 576 - 64), Record.Substring(64))
        ' The second order has the same layout: from position 26, the code "uau", then "Eagle
        ' Fighters" and "12" in their sixteen-character fields.
        Assert.Equal("uau   Eagle Fighters  12              ", Upgrade.GetOutputText(42, 7, "ALDOR").Substring(26, 38))

        ' Reading the record back restores the upper-case code and "xNorthgate" with its capitals
        ' from the lower-case text written.
        Dim ReadBack As New Order(Source, 1, Record)
        Assert.Equal({"BAU", "xNorthgate", "Eagle Fighters"}, {ReadBack.OrderCode, ReadBack.Arguments(1), ReadBack.Arguments(2)})
    End Sub

End Class
