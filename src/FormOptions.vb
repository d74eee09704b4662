' Shows a fixed-size dialog where a table set is picked by its index in TableBox. The caller
' passes the current index in through SetValues. Every selection change, whether from that call or
' from the user, rewrites Label2 with a Russian-language description of the chosen table set. The
' index is the only link between the list items and the descriptions, so the order of TableBox's
' items must match the Case numbers below.
Partial Public Class FormOptions
    Private Sub FormOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' FixedDialog together with a disabled maximize box keeps the dialog from being resized or
        ' maximized.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
    End Sub

    ''' <summary>
    ''' TableID must lie within TableBox's item range, or be -1 to clear the selection. Setting a
    ''' different index raises SelectedIndexChanged, so Label2 is refreshed at once.
    ''' </summary>
    Public Sub SetValues(ByVal TableID As Integer)
        TableBox.SelectedIndex = TableID
    End Sub

    Private Sub FormOptions_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub TableBox_SelectedIndexChanged(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles TableBox.SelectedIndexChanged
        ' Only indexes 0 to 8 have descriptions: 0 is Belarus, 1 is Russian averages by species,
        ' and 2 to 8 are Russian regions. Any other index, including -1, leaves Label2 unchanged.
        Select Case TableBox.SelectedIndex
            Case 0
                Label2.Text = "Таблицы видовых высот Республики Беларусь."
            Case 1
                Label2.Text = "Таблицы видовых высот России. Средние видовые высоты по породам."
            Case 2
                Label2.Text = "Таблицы видовых высот России. Северо-запад европейской части РФ (Ленинградская, Новгородская, Псковская, Мурманская области)"
            Case 3
                Label2.Text = "Таблицы видовых высот России. Северо-запад европейской части РФ (Мурманская обл. и север, республики  Карелия: Кестеньгский, Чупинский, Калевальский, Юшкозерский, Кемский(лесхозы))"
            Case 4
                Label2.Text = "Таблицы видовых высот России. Северо-восток европейской части РФ (Архангельская,  Вологодская области  и  Республика  Коми, а также остальные лесхозы республики Карелия. Притундровый подрайон."
            Case 5
                Label2.Text = "Таблицы видовых высот России. Северо-восток европейской части РФ (Архангельская,  Вологодская области  и  Республика  Коми, а также остальные лесхозы республики Карелия. Северотаежный подрайон."
            Case 6
                Label2.Text = "Таблицы видовых высот России. Северо-восток европейской части РФ (Архангельская,  Вологодская области  и  Республика  Коми, а также остальные лесхозы республики Карелия. Среднетаежный подрайон."
            Case 7
                Label2.Text = "Таблицы видовых высот России. Северо-восток европейской части РФ (Архангельская,  Вологодская области  и  Республика  Коми, а также остальные лесхозы республики Карелия. Южнотаежный подрайон."
            Case 8
                Label2.Text = "Таблицы видовых высот России. Центр  и  юг  европейской части РФ   (Тверская,    Ярославская, Костромская, Кировская,   Ивановская, Владимирская, Московская, Нижегородская, Смоленская, Брянская, Калужская, Тульская, Рязанская, Орловская, Курская, Липецкая,  Тамбовская,  Пензенская, Ульяновская, Куйбышевская, Оренбургская, Белгородская,  Воронежская, Саратовская, Волгоградская,  Ростовская, Астраханская области;  Республики: Марий Эл, Удмуртия, Мордовия, Чувашия, Татарстан, Башкортостан - равнинные леса и Калмыкия)"
         End Select
    End Sub
End Class
