<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region " Windows Form Designer generated code "

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.ExitMenu = New System.Windows.Forms.MenuItem()
        Me.BAFEdit = New System.Windows.Forms.NumericUpDown()
        Me.DBHLabel = New System.Windows.Forms.Label()
        Me.HeightEdit = New System.Windows.Forms.NumericUpDown()
        Me.HeightLabel = New System.Windows.Forms.Label()
        Me.SpicesLabel = New System.Windows.Forms.Label()
        Me.SpicesBox = New System.Windows.Forms.ComboBox()
        Me.StockLabel = New System.Windows.Forms.Label()
        Me.GrowingStock = New System.Windows.Forms.Label()
        Me.GrowingStockLabel = New System.Windows.Forms.Label()
        Me.FLabel = New System.Windows.Forms.Label()
        Me.BAFLabel = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList()
        Me.ToolBar = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RankHeightBox = New System.Windows.Forms.ComboBox()
        Me.HFLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.ExitMenu)
        '
        'ExitMenu
        '
        Me.ExitMenu.Text = "Выход"
        '
        'BAFEdit
        '
        Me.BAFEdit.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.BAFEdit.Location = New System.Drawing.Point(149, 33)
        Me.BAFEdit.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.BAFEdit.Name = "BAFEdit"
        Me.BAFEdit.Size = New System.Drawing.Size(79, 30)
        Me.BAFEdit.TabIndex = 0
        Me.BAFEdit.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'DBHLabel
        '
        Me.DBHLabel.Location = New System.Drawing.Point(13, 33)
        Me.DBHLabel.Name = "DBHLabel"
        Me.DBHLabel.Size = New System.Drawing.Size(115, 33)
        Me.DBHLabel.Text = "Сумма площадей сечений, м.кв.:"
        '
        'HeightEdit
        '
        Me.HeightEdit.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.HeightEdit.Location = New System.Drawing.Point(149, 69)
        Me.HeightEdit.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.HeightEdit.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.HeightEdit.Name = "HeightEdit"
        Me.HeightEdit.Size = New System.Drawing.Size(79, 30)
        Me.HeightEdit.TabIndex = 1
        Me.HeightEdit.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'HeightLabel
        '
        Me.HeightLabel.Location = New System.Drawing.Point(13, 69)
        Me.HeightLabel.Name = "HeightLabel"
        Me.HeightLabel.Size = New System.Drawing.Size(100, 20)
        Me.HeightLabel.Text = "Высота, м:"
        '
        'SpicesLabel
        '
        Me.SpicesLabel.Location = New System.Drawing.Point(13, 111)
        Me.SpicesLabel.Name = "SpicesLabel"
        Me.SpicesLabel.Size = New System.Drawing.Size(74, 22)
        Me.SpicesLabel.Text = "Порода:"
        '
        'SpicesBox
        '
        Me.SpicesBox.Items.Add("Сосна")
        Me.SpicesBox.Items.Add("Ель")
        Me.SpicesBox.Items.Add("Дуб")
        Me.SpicesBox.Items.Add("Береза")
        Me.SpicesBox.Items.Add("Осина")
        Me.SpicesBox.Items.Add("Ольха")
        Me.SpicesBox.Items.Add("Лиственица")
        Me.SpicesBox.Items.Add("Пихта")
        Me.SpicesBox.Items.Add("Клен")
        Me.SpicesBox.Items.Add("Липа")
        Me.SpicesBox.Location = New System.Drawing.Point(119, 109)
        Me.SpicesBox.Name = "SpicesBox"
        Me.SpicesBox.Size = New System.Drawing.Size(109, 22)
        Me.SpicesBox.TabIndex = 2
        Me.SpicesBox.Tag = ""
        '
        'StockLabel
        '
        Me.StockLabel.Location = New System.Drawing.Point(109, 199)
        Me.StockLabel.Name = "StockLabel"
        Me.StockLabel.Size = New System.Drawing.Size(107, 22)
        '
        'GrowingStock
        '
        Me.GrowingStock.BackColor = System.Drawing.SystemColors.Info
        Me.GrowingStock.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.GrowingStock.Location = New System.Drawing.Point(119, 174)
        Me.GrowingStock.Name = "GrowingStock"
        Me.GrowingStock.Size = New System.Drawing.Size(109, 22)
        Me.GrowingStock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GrowingStockLabel
        '
        Me.GrowingStockLabel.Location = New System.Drawing.Point(13, 174)
        Me.GrowingStockLabel.Name = "GrowingStockLabel"
        Me.GrowingStockLabel.Size = New System.Drawing.Size(74, 22)
        Me.GrowingStockLabel.Text = "Запас:"
        '
        'FLabel
        '
        Me.FLabel.Location = New System.Drawing.Point(13, 224)
        Me.FLabel.Name = "FLabel"
        Me.FLabel.Size = New System.Drawing.Size(100, 25)
        Me.FLabel.Text = "Видовое число:"
        '
        'BAFLabel
        '
        Me.BAFLabel.BackColor = System.Drawing.SystemColors.Info
        Me.BAFLabel.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.BAFLabel.Location = New System.Drawing.Point(119, 224)
        Me.BAFLabel.Name = "BAFLabel"
        Me.BAFLabel.Size = New System.Drawing.Size(109, 22)
        Me.BAFLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ImageList1
        '
        Me.ImageList1.Images.Clear()
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Icon))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Icon))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Icon))
        '
        'ToolBar
        '
        Me.ToolBar.Buttons.Add(Me.ToolBarButton3)
        Me.ToolBar.Buttons.Add(Me.ToolBarButton1)
        Me.ToolBar.Buttons.Add(Me.ToolBarButton2)
        Me.ToolBar.ImageList = Me.ImageList1
        Me.ToolBar.Name = "ToolBar"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(109, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 22)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.Text = "Разряд высот"
        '
        'RankHeightBox
        '
        Me.RankHeightBox.Items.Add("Ib")
        Me.RankHeightBox.Items.Add("Ia")
        Me.RankHeightBox.Items.Add("I")
        Me.RankHeightBox.Items.Add("II")
        Me.RankHeightBox.Items.Add("III")
        Me.RankHeightBox.Items.Add("IV")
        Me.RankHeightBox.Items.Add("V")
        Me.RankHeightBox.Items.Add("Va")
        Me.RankHeightBox.Items.Add("VI")
        Me.RankHeightBox.Items.Add("VII")
        Me.RankHeightBox.Items.Add("VIII")
        Me.RankHeightBox.Items.Add("IX")
        Me.RankHeightBox.Items.Add("X")
        Me.RankHeightBox.Items.Add("XI")
        Me.RankHeightBox.Location = New System.Drawing.Point(119, 143)
        Me.RankHeightBox.Name = "RankHeightBox"
        Me.RankHeightBox.Size = New System.Drawing.Size(109, 22)
        Me.RankHeightBox.TabIndex = 3
        '
        'HFLabel
        '
        Me.HFLabel.BackColor = System.Drawing.SystemColors.Info
        Me.HFLabel.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.HFLabel.Location = New System.Drawing.Point(119, 199)
        Me.HFLabel.Name = "HFLabel"
        Me.HFLabel.Size = New System.Drawing.Size(109, 22)
        Me.HFLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 22)
        Me.Label3.Text = "Видовая высота:"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.HFLabel)
        Me.Controls.Add(Me.RankHeightBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.BAFLabel)
        Me.Controls.Add(Me.FLabel)
        Me.Controls.Add(Me.GrowingStockLabel)
        Me.Controls.Add(Me.GrowingStock)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SpicesBox)
        Me.Controls.Add(Me.StockLabel)
        Me.Controls.Add(Me.SpicesLabel)
        Me.Controls.Add(Me.HeightLabel)
        Me.Controls.Add(Me.HeightEdit)
        Me.Controls.Add(Me.DBHLabel)
        Me.Controls.Add(Me.BAFEdit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "MainForm"
        Me.Text = "Лесной Калькулятор"
        Me.ResumeLayout(False)

    End Sub
#End Region

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents BAFEdit As System.Windows.Forms.NumericUpDown
    Friend WithEvents DBHLabel As System.Windows.Forms.Label
    Friend WithEvents HeightEdit As System.Windows.Forms.NumericUpDown
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents SpicesLabel As System.Windows.Forms.Label
    Friend WithEvents SpicesBox As System.Windows.Forms.ComboBox
    Friend WithEvents StockLabel As System.Windows.Forms.Label
    Friend WithEvents GrowingStock As System.Windows.Forms.Label
    Friend WithEvents GrowingStockLabel As System.Windows.Forms.Label
    Friend WithEvents FLabel As System.Windows.Forms.Label
    Friend WithEvents BAFLabel As System.Windows.Forms.Label
    Friend WithEvents ExitMenu As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RankHeightBox As System.Windows.Forms.ComboBox
    Friend WithEvents HFLabel As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
