''' <summary>
''' Computes a forest stand's growing stock from its height, basal area, species code and rank. Each
''' setter clamps its value into a fixed range. GetGrowingStock asks the assigned HFTables for a
''' factor and multiplies it by basal area. As a side effect it stores factor divided by height,
''' which the BAF property returns. HFTable must be assigned before GetGrowingStock is called,
''' because the constructor leaves it as Nothing and RankHeight at 0.
''' </summary>
Module BAF
    Public Class BAFCalculator
        Private FHeight As Double 'Высота древостоя
        Private FBasalArea As Double 'Сумма площадей сечений древостоя, м2/га
        Private FSpices As Integer 'Породный состав древостоя
        Private FHFtable As HFTables 'Таблицы ходовых рядов
        Private FBAF As Double
        Private FRankHeight As Integer 'Ходовой ряд для вычисления сомкнутости ступени высот

        Public Property Height() As Double
            Get
                Height = FHeight
            End Get
            Set(ByVal Value As Double)
                ' Out-of-range heights are pinned rather than rejected: 2.5 is stored as 3 and 45
                ' as 40.
                If Value < 3 Then
                    'Ограничение на нижней границе
                    FHeight = 3
                ElseIf Value > 40 Then
                    'Ограничение на верхней границе
                    FHeight = 40
                Else
                    FHeight = Value
                End If
            End Set
        End Property
        Public Property BasalArea() As Double
            Get
                BasalArea = FBasalArea
            End Get
            Set(ByVal Value As Double)
                If Value < 1 Then
                    'Ограничение на нижней границе
                    FBasalArea = 1
                ElseIf Value > 60 Then
                    'Ограничение на верхней границе
                    FBasalArea = 60
                Else
                    FBasalArea = Value
                End If
            End Set
        End Property
        Public Property Spices() As Integer
            Get
                Spices = FSpices
            End Get
            Set(ByVal Value As Integer)
                ' The species code is kept within 0 to 9, so a code of 12 becomes 9.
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
        Public Property HFTable() As HFTables 'Таблица ходовых рядов
            Get
                HFTable = FHFtable
            End Get
            Set(ByVal Value As HFTables)
                FHFtable = Value
            End Set
        End Property
        Public Property BAF() As Double
            Get
                BAF = FBAF
            End Get
            Set(ByVal Value As Double)
            End Set
        End Property
        Public Property RankHeight() As Integer
            Get
                RankHeight = FRankHeight
            End Get
            Set(ByVal Value As Integer)
                ' Rank is held within 0 to 13.
                If Value < 0 Then
                    'Ограничение на нижней границе
                    FRankHeight = 0
                ElseIf Value > 13 Then
                    'Ограничение на верхней границе
                    FRankHeight = 13
                Else
                    FRankHeight = Value
                End If
            End Set
        End Property
        Public Function GetGrowingStock() As Double
            Dim hf As Double
            ' NewHF returns 0 when no table row matches species, rank and whole-metre height, so
            ' an unknown combination yields zero stock.
            hf = HFTable.NewHF(Spices, Height, RankHeight)
            ' For example, BasalArea 30 and hf 8.5 give 255.
            GetGrowingStock = BasalArea * hf
            ' FBAF changes only here, so BAF reflects the most recent GetGrowingStock call.
            If Height > 0 Then
                ' With hf 8.5 and Height 23, this gives about 0.37.
                FBAF = hf / Height
            Else
                FBAF = 0
            End If
        End Function
        Public Function GetGrowingStockStr() As String
            ' Str adds a leading space for non-negative numbers and always uses a period as the
            ' decimal separator.
            GetGrowingStockStr = Str(GetGrowingStock)
        End Function
        Public Function GetBAF() As Double
        End Function
        Public Sub New()
            MyBase.New()
            ' Defaults go through the setters, so they obey the same limits.
            Height = 23
            BasalArea = 30
            Spices = 0
            FBAF = 0
        End Sub
    End Class
End Module
