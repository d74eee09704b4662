''' <summary>
''' The rules the jobs rest on: which height class each table uses, how tables load and are read,
''' and the calculator's clamps.
''' </summary>
Public Class RuleTests
    ''' <summary>
    ''' Writes the lines to a new temp file and returns its path for Load.
    ''' </summary>
    Private Shared Function TableFile(ByVal ParamArray lines() As String) As String
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    <Fact>
    Public Sub RankHeightCorFollowsEachTable()
        Using form As New DeviceApplication1.MainForm
            ' The result is either the class passed in or 0, depending on the table and the third
            ' argument. Table 8 with 0 maps class 5 to 2.
            Assert.Equal(0, form.RankHeightCor(0, 5, 0))
            Assert.Equal(5, form.RankHeightCor(1, 5, 0))
            Assert.Equal(0, form.RankHeightCor(1, 5, 1))
            Assert.Equal(5, form.RankHeightCor(2, 5, 1))
            Assert.Equal(5, form.RankHeightCor(3, 5, 1))
            For table As Integer = 4 To 7
                Assert.Equal(0, form.RankHeightCor(table, 5, 0))
            Next
            Assert.Equal(0, form.RankHeightCor(8, 1, 0))
            Assert.Equal(2, form.RankHeightCor(8, 5, 0))
            Assert.Equal(5, form.RankHeightCor(8, 5, 6))
            Assert.Equal(0, form.RankHeightCor(8, 5, 1))
            Assert.Equal(0, form.RankHeightCor(8, 5, 9))
        End Using
    End Sub

    <Fact>
    Public Sub LoadReadsDecimalCommaReplacesAndStopsAtFailingLine()
        Dim table As New DeviceApplication1.HFTables
        ' Rows are "a-b-c;value" with a decimal comma. Rows before the bad line stay loaded and
        ' rows after it do not. A missing key reads as 0.
        Assert.Throws(Of FormatException)(Sub() table.Load(TableFile("0-0-20;9,3", "1-0-20;x", "2-0-20;5")))
        Assert.Equal(9.3, table.NewHF(0, 20, 0))
        Assert.Equal(0, table.NewHF(2, 20, 0))
        ' Each Load replaces the earlier contents, even when the file is missing.
        table.Load(TableFile("1-0-20;4,5"))
        Assert.Equal(0, table.NewHF(0, 20, 0))
        Assert.Equal(4.5, table.NewHF(1, 20, 0))
        Assert.Throws(Of IO.FileNotFoundException)(Sub() table.Load(IO.Path.Combine(IO.Path.GetTempPath(), "missing.csv")))
        Assert.Equal(0, table.NewHF(1, 20, 0))
    End Sub

    <Fact>
    Public Sub NewHFRoundsHeightToWholeMetresAndClampsAt35()
        Dim table As New DeviceApplication1.HFTables
        table.Load(TableFile("0-0-22;1", "0-0-24;2", "0-0-35;3"))
        ' Height is rounded half to even, so 22.5 goes to 22 and 23.5 goes to 24. Anything above
        ' 35 reads the 35 row.
        Assert.Equal(1, table.NewHF(0, 22.5, 0))
        Assert.Equal(2, table.NewHF(0, 23.5, 0))
        Assert.Equal(3, table.NewHF(0, 50, 0))
    End Sub

    <Fact>
    Public Sub CalculatorClampsInputsAndRefreshesBAF()
        Dim calculator As New DeviceApplication1.BAF.BAFCalculator
        ' Height is clamped to 3…40, Spices to 0…9 and RankHeight to 0…13.
        calculator.Height = 1
        Assert.Equal(3, calculator.Height)
        calculator.Spices = -1
        Assert.Equal(0, calculator.Spices)
        calculator.RankHeight = -1
        Assert.Equal(0, calculator.RankHeight)
        calculator.Height = 50
        calculator.Spices = 12
        calculator.RankHeight = 20
        Assert.Equal({40.0, 9, 13}, {calculator.Height, calculator.Spices, calculator.RankHeight})
        Dim table As New DeviceApplication1.HFTables
        ' The calculator's height of 40 is looked up as 35, so this row is found.
        table.Load(TableFile("9-13-35;14"))
        calculator.HFTable = table
        ' BAF stays 0 until GetGrowingStock sets it to HF over height, here 14 / 40.
        Assert.Equal(0, calculator.BAF)
        Assert.Equal(420, calculator.GetGrowingStock())
        Assert.Equal(14 / 40, calculator.BAF)
    End Sub
End Class
