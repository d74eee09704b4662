''' <summary>
''' One test for each job of the main window, on the form that My.Forms creates, with the table
''' files beside the assembly.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' The form under test, which the constructor replaces for each test.
    ''' </summary>
    Private ReadOnly Form As DeviceApplication1.MainForm
    Private Opened As Integer
    Private Description As String

    Public Sub New()
        ' Setting the My.Forms default instance to Nothing discards the old form, so reading it on
        ' the next line builds a new MainForm and each test starts from a fresh window.
        DeviceApplication1.My.MyProject.Forms.MainForm = Nothing
        Form = DeviceApplication1.My.MyProject.Forms.MainForm
        ' Showing the form and pumping messages lets its load-time work finish before any test
        ' reads its labels.
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Calls a protected On… method through reflection, so the handlers run as if the user had
    ''' acted, without real input.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(target, New Object() {e})
    End Sub

    Private Sub ClickToolBar(ByVal index As Integer)
        ' In these tests, button 0 copies the stock and button 1 opens the options dialog.
        Raise(Form.ToolBar, "OnButtonClick", New ToolBarButtonClickEventArgs(Form.ToolBar.Buttons(index)))
    End Sub

    ''' <summary>Opens the options dialog, picks a table in it and closes it with OK or Отмена.</summary>
    Private Sub ChooseTable(ByVal index As Integer, ByVal ok As Boolean)
        ' The options dialog opens modally inside the toolbar click. The timer therefore ticks in
        ' the dialog's message loop and works on the open dialog. Opened keeps the table that was
        ' selected when it opened. Description is read after the new pick.
        Dim options = DeviceApplication1.My.MyProject.Forms.FormOptions
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Opened = options.TableBox.SelectedIndex
                                   options.TableBox.SelectedIndex = index
                                   Description = options.Label2.Text
                                   If ok Then options.OkBtn.PerformClick() Else options.CancelBtn.PerformClick()
                               End Sub
        timer.Start()
        ClickToolBar(1)
        ' This line runs only after the dialog has been closed by OK or Cancel.
        timer.Dispose()
    End Sub

    Private Sub AssertResults(ByVal stock As String, ByVal formHeight As String, ByVal formFactor As String)
        Assert.Equal({stock, formHeight, formFactor}, {Form.GrowingStock.Text, Form.HFLabel.Text, Form.BAFLabel.Text})
    End Sub

    <Fact>
    Public Sub StartShowsResultsOfBelarusTable()
        ' Main blocks in the application's message loop. The timer reads the labels from inside
        ' that loop and closes the window, which lets Main return. If the tick never runs, shown
        ' stays Nothing and the assert fails.
        Dim shown As String() = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Dim main As DeviceApplication1.MainForm = Application.OpenForms("MainForm")
                                   shown = {main.GrowingStock.Text, main.HFLabel.Text, main.BAFLabel.Text}
                                   main.Close()
                               End Sub
        timer.Start()
        DeviceApplication1.My.MyApplication.Main(New String() {})
        Assert.Equal({"233", "9.30", "0.47"}, shown)
    End Sub

    <Fact>
    Public Sub EachInputRecalculatesAndMissingRowShowsDash()
        ' Stock is BAF times form height: 30 × 9.30 = 279, then 30 × 10.50 = 315. The last label
        ' is height over tree height, as 10.50 / 23 ≈ 0.46.
        Form.BAFEdit.Value = 30
        AssertResults("279", "9.30", "0.47")
        Form.HeightEdit.Value = 23
        AssertResults("315", "10.50", "0.46")
        Form.SpicesBox.SelectedIndex = 1
        AssertResults("321", "10.70", "0.47")
        ChooseTable(2, True)
        Form.SpicesBox.SelectedIndex = 0
        Form.RankHeightBox.SelectedIndex = 3
        AssertResults("330", "11.00", "0.48")
        Form.SpicesBox.SelectedIndex = 1
        ' Table 2 has no row for this species and class, so all three labels show a dash.
        AssertResults("-", "-", "-")
    End Sub

    <Fact>
    Public Sub OptionsDialogSwitchesTableOnlyOnOk()
        ' Cancel leaves table 0 in place and the results unchanged. A second OK with the same
        ' table keeps the results.
        ChooseTable(1, False)
        Assert.Equal(0, Opened)
        AssertResults("233", "9.30", "0.47")
        ChooseTable(1, True)
        Assert.Contains("Средние", Description)
        AssertResults("235", "9.40", "0.47")
        ChooseTable(1, True)
        Assert.Equal(1, Opened)
        AssertResults("235", "9.40", "0.47")
    End Sub

    <Fact>
    Public Sub CopyPutsStockOnClipboard()
        Form.BAFEdit.Value = 30
        ClickToolBar(0)
        Assert.Equal("279", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub EnterMovesFocusToNextFieldAndListsLeaveIt()
        ' Enter moves focus to the next field and wraps from the last list back to BAFEdit. The
        ' lists mark Enter as handled.
        Form.BAFEdit.Select()
        Raise(Form, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.True(Form.HeightEdit.ContainsFocus)
        Form.RankHeightBox.Select()
        Raise(Form, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.True(Form.BAFEdit.ContainsFocus)
        For Each list As ComboBox In {Form.SpicesBox, Form.RankHeightBox}
            Dim e As New KeyEventArgs(Keys.Enter)
            Raise(list, "OnKeyDown", e)
            Assert.True(e.Handled)
        Next
    End Sub
End Class
