Imports System.IO

''' <summary>
''' Holds form-height factors keyed by species, height rank and whole-metre height, loaded from a
''' text file.
''' </summary>
Public Class HFTables
    Private FSpices As Integer 'Переменная:  Породный состав
    Private FHeight As Integer 'Ступень высот
    Private FTable As New Dictionary(Of String, Double) 'Таблицы ходовых рядов
    Private FRankHeightID As Integer 'Номер таблицы ходовых рядов
    Public Property Spices() As Integer
        Get
            Spices = FSpices
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then
                'Ограничение на нижней границе
                FSpices = 0
            ElseIf Value > 9 Then
                'Ограничение на верхней границе
                FSpices = 9
            Else
                FSpices = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as a whole number: values within 0..35 are rounded by CInt, so 22.5 gives 22 and 23.5
    ''' gives 24; values outside are clamped.
    ''' </summary>
    Public Property Height() As Double
        Get
            Height = FHeight
        End Get
        Set(ByVal Value As Double)
            If Value < 0 Then
                'Ограничение на нижней границе
                FHeight = 0
            ElseIf Value > 35 Then
                'Ограничение на верхней границе
                FHeight = 35
            Else
                FHeight = CInt(Value)
            End If
        End Set
    End Property
    Public Property RankHeightID() As Integer
        Get
            RankHeightID = FRankHeightID
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then
                'Ограничение на нижней границе
                FRankHeightID = 0
            ElseIf Value > 13 Then
                'Ограничение на верхней границе
                FRankHeightID = 13
            Else
                FRankHeightID = Value
            End If
        End Set
    End Property
    Public Function GetHF(ByVal StandSpices As Integer, ByVal StandHeight As Double) As Double
    End Function
    Public Function NewHF(ByVal StandSpices As Integer, ByVal StandHeight As Double, ByVal Rank As Integer) As Double
        'Высота древостоя в метрах
        Height = StandHeight
        Spices = StandSpices
        Dim h As Integer = Height

        ' Key example: species 2, rank 5 and height 23 give "2-5-23"; keys in the file must be
        ' written the same way.
        Dim key As String = Format(StandSpices, "D") & "-" & Format(Rank, "D") & "-" & Format(h, "D")
        If FTable.ContainsKey(key) Then
            NewHF = FTable(key)
        Else
            ' A missing combination returns 0 instead of raising an error.
            NewHF = 0
        End If
    End Function
    Public Sub Load(ByVal FileName As String)
        Dim hf As Double
        Dim key As String
        Dim fields() As String
        Dim txt As String
        ' Cleared first so that a reload replaces the table rather than merging into it.
        FTable.Clear()
        ' A missing file or any failing line ends loading, whether it has no ";", a bad number or a
        ' duplicate key. Rows read before it remain, and the error is passed on to the caller.
        Try

            Using sr As New StreamReader(FileName)

                Dim numberFormat = New Globalization.CultureInfo("ru-RU", True).NumberFormat
                ' Factors use a comma as decimal separator, so "12,5" reads as 12.5.
                numberFormat.NumberDecimalSeparator = ","

                Do
                    txt = sr.ReadLine
                    If txt Is Nothing Then Exit Do
                    ' Each line is "key;factor"; text after a second ";" is ignored.
                    fields = txt.Split(";")
                    key = fields(0)
                    hf = Convert.ToDouble(fields(1), numberFormat)
                    FTable.Add(key, hf)
                Loop Until txt Is Nothing
                sr.Close()

            End Using
        Catch e As Exception
            Console.WriteLine(e.Message)
            Throw
        End Try
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub 'New

End Class

Public Class HFTableRUS1
    Inherits DeviceApplication1.HFTables

End Class
