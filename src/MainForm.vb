''' <summary>
''' Main window of a forest calculator: it reads basal area, height, species and height rank from
''' four inputs and shows growing stock, BAF and an HF value computed from them. The constructor
''' loads height tables from a CSV file beside the executable into an HFTables object and hands it
''' to a BAF.BAFCalculator. Every input change goes through UpdateForm, which pushes the values into
''' the calculator and refreshes the labels. The toolbar copies the last stock figure, switches the
''' table file and then recomputes, or shows an about box. RankHeightCor decides for each table and
''' species whether the chosen rank is used.
''' </summary>
Public Class MainForm

    Dim Calculator As BAF.BAFCalculator
    Dim HFTableItem As HFTables

    Dim Stock As String

    ''' <summary>
    ''' This field hides the form's own ActiveControl property. It is set only by the GotFocus
    ''' handler, so it holds whichever of the four inputs last had focus.
    ''' </summary>
    Dim ActiveControl As System.Windows.Forms.Control

    Dim TableIndex As Integer
    Dim RankHeightID As Integer

    Private Sub MainForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Up Then

        End If
        If e.KeyCode = Keys.Down Then

        End If
        If e.KeyCode = Keys.Left Then

        End If
        If e.KeyCode = Keys.Right Then

        End If

        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus forward from the remembered input, counting only tab stops,
            ' searching nested controls and wrapping after the last one.
            SelectNextControl(ActiveControl, True, True, False, True)

        End If
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SpicesBox.DropDownStyle = ComboBoxStyle.DropDownList
        Me.RankHeightBox.DropDownStyle = ComboBoxStyle.DropDownList

        ' Setting SelectedIndex raises SelectedIndexChanged, so each of these lines also runs
        ' UpdateForm.
        SpicesBox.SelectedIndex = 0
        RankHeightBox.SelectedIndex = 0

        TableIndex = 0
        RankHeightID = 3

        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False

    End Sub

    ''' <summary>
    ''' Recomputes all outputs from the current control values. The constructor calls it after
    ''' InitializeComponent, because it reads those controls.
    ''' </summary>
    Private Sub UpdateForm()
        Calculator.BasalArea = BAFEdit.Value
        Calculator.Height = HeightEdit.Value
        Calculator.Spices = SpicesBox.SelectedIndex

        ' The rank index passes through RankHeightCor, so tables that ignore rank get 0 whatever
        ' is selected.
        Calculator.RankHeight = RankHeightCor(TableIndex, RankHeightBox.SelectedIndex, SpicesBox.SelectedIndex)

        ' In the "0;(0);-" format a negative value shows in parentheses and zero shows as a dash.
        ' The result is also kept in Stock for the copy button.
        Stock = Calculator.GetGrowingStock.ToString("0;(0);-")
        GrowingStock.Text = Stock

        BAFLabel.Text = Calculator.BAF.ToString("0.00;(0.00);-")

        ' HF is taken straight from the table with the same corrected rank the calculator
        ' received, not from the calculator.
        Dim HF As Double = HFTableItem.NewHF(SpicesBox.SelectedIndex, HeightEdit.Value, RankHeightCor(TableIndex, RankHeightBox.SelectedIndex, SpicesBox.SelectedIndex))
        HFLabel.Text = HF.ToString("0.00;(0.00);-")

    End Sub
    ''' <summary>
    ''' Builds the full path of a table file in the executable's directory. Any index outside 0 to 8
    ''' falls back to the same file as index 0.
    ''' </summary>
    Private Function TableName(ByVal TableID As Integer) As String
        Dim AppDir As String
        AppDir = System.IO.Path.GetDirectoryName _
            (System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
        Select Case TableID
            Case 0
                TableName = AppDir & "\Belarus.csv"
            Case 1
                TableName = AppDir & "\Rus-s.csv"
            Case 2
                TableName = AppDir & "\Rus-nw1.csv"
            Case 3
                TableName = AppDir & "\Rus-nw2.csv"
            Case 4
                TableName = AppDir & "\Rus-ne1.csv"
            Case 5
                TableName = AppDir & "\Rus-ne2.csv"
            Case 6
                TableName = AppDir & "\Rus-ne3.csv"
            Case 7
                TableName = AppDir & "\Rus-ne4.csv"
            Case 8
                TableName = AppDir & "\Rus-cs.csv"
            Case Else
                TableName = AppDir & "\Belarus.csv"
        End Select
    End Function

    Public Sub New()
        MyBase.New()

        Calculator = New BAF.BAFCalculator

        HFTableItem = New HFTables
        ' If the first table fails to load, a message is shown and startup still goes on with an
        ' HFTables object that was never filled.
        Try
            HFTableItem.Load(TableName(0))
        Catch ex As Exception
            MsgBox("Ошибка загрузки таблицы: " & ex.Message, MsgBoxStyle.Critical)
        End Try
        Calculator.HFTable = HFTableItem

        InitializeComponent()
        Me.UpdateForm()
    End Sub

    Private Sub BAFEdit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAFEdit.ValueChanged, HeightEdit.ValueChanged, RankHeightBox.SelectedIndexChanged, SpicesBox.SelectedIndexChanged
        UpdateForm()
    End Sub

    Private Sub ExitMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitMenu.Click
        Application.Exit()
    End Sub

    Private Sub AboutMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub EditCopyMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each of the four inputs records itself as the starting point for the Enter navigation in
    ''' MainForm_KeyDown.
    ''' </summary>
    Private Sub BAFEdit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BAFEdit.GotFocus, HeightEdit.GotFocus, SpicesBox.GotFocus, RankHeightBox.GotFocus
        If sender Is BAFEdit Or sender Is HeightEdit Or sender Is SpicesBox Or sender Is _
        RankHeightBox Then
            ActiveControl = sender
        End If
    End Sub

    Private Sub SpicesBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SpicesBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking Enter as handled keeps the combo box from acting on the key itself.
            e.Handled = True
        End If
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolBar_ButtonClick(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) _
        Handles ToolBar.ButtonClick
        Select Case ToolBar.Buttons.IndexOf(e.Button)
            Case 0
                Try
                    ' Copies the stock text exactly as formatted on screen, including the
                    ' parentheses or dash forms.
                    Clipboard.SetDataObject(Stock)
                Catch ex As Exception
                    MsgBox("Ошибка копирования в буфер обмена", MsgBoxStyle.Critical)
                End Try
            Case 1
                FormOptions.TableBox.DropDownStyle = ComboBoxStyle.DropDownList
                FormOptions.SetValues(TableIndex)
                If FormOptions.ShowDialog = DialogResult.OK Then
                    ' The file is reloaded only when a different table is chosen. UpdateForm runs
                    ' after the attempt even when loading fails, so the outputs use whatever the
                    ' table object still holds.
                    If FormOptions.TableBox.SelectedIndex <> TableIndex Then
                        TableIndex = FormOptions.TableBox.SelectedIndex
                        Try
                            HFTableItem.Load(TableName(TableIndex))
                        Catch ex As Exception
                            MsgBox("Ошибка загрузки таблицы: " & ex.Message, MsgBoxStyle.Critical)
                        End Try
                        UpdateForm()
                    End If
                End If
            Case 2
                MsgBox("Лесной Калькулятор." & vbCr & "Версия 1.2. © 2008-2010" & vbCr _
                    & "Example Labs" & vbCr & "www.calc-tools.example", MsgBoxStyle.Information, "О программе")
        End Select
    End Sub
    ''' <summary>
    ''' Returns the rank index passed to the calculator and to NewHF, and 0 where the table does not
    ''' split by rank. For table 8, pine with rank 3 gives 2 and pine with rank 1 gives 0. Table 8
    ''' with a species index above 7 assigns nothing, so the function returns the Integer default of
    ''' 0.
    ''' </summary>
    Function RankHeightCor(ByVal TableIndex As Integer, ByVal Rank As Integer, ByVal Spices As Integer) As Integer
        Select Case TableIndex
            Case 0
                RankHeightCor = 0
            Case 1
                Select Case Spices
                    Case 0
                        RankHeightCor = Rank
                    Case Else
                        RankHeightCor = 0
                End Select
            Case 2
                RankHeightCor = Rank
            Case 3
                RankHeightCor = Rank
            Case 4
                RankHeightCor = 0
            Case 5
                RankHeightCor = 0
            Case 6
                RankHeightCor = 0
            Case 7
                RankHeightCor = 0
            Case 8
                Select Case Spices
                    Case 0 'Сосна
                        If (Rank <= 1) Then
                            RankHeightCor = 0
                        Else
                            RankHeightCor = 2
                        End If
                    Case 1 'Ель
                        RankHeightCor = 0
                    Case 2 'Дуб
                        RankHeightCor = 0
                    Case 3 'Береза
                        RankHeightCor = 0
                    Case 4 'Осина
                        RankHeightCor = 0
                    Case 5 'Ольха
                        RankHeightCor = 0
                    Case 6 'Лиственница
                        RankHeightCor = Rank
                    Case 7 'Пихта
                        RankHeightCor = 0
                    Case Else
                End Select
            Case Else
                RankHeightCor = 0
        End Select
    End Function

    Private Sub RankHeightBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RankHeightBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
End Class
