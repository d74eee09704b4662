<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptions
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableBox = New System.Windows.Forms.ComboBox()
        Me.OkBtn = New System.Windows.Forms.Button()
        Me.CancelBtn = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 20)
        Me.Label1.Text = "Таблица видовых высот:"
        '
        'TableBox
        '
        Me.TableBox.Items.Add("Беларусь")
        Me.TableBox.Items.Add("Россия (средние)")
        Me.TableBox.Items.Add("Россия (Северо-Запад 1)")
        Me.TableBox.Items.Add("Россия (Северо-Запад 2)")
        Me.TableBox.Items.Add("Россия (Северо-Восток 1)")
        Me.TableBox.Items.Add("Россия (Северо-Восток 2)")
        Me.TableBox.Items.Add("Россия (Северо-Восток 3)")
        Me.TableBox.Items.Add("Россия (Северо-Восток 4)")
        Me.TableBox.Items.Add("Россия (Центр и Юг)")
        Me.TableBox.Location = New System.Drawing.Point(13, 37)
        Me.TableBox.Name = "TableBox"
        Me.TableBox.Size = New System.Drawing.Size(217, 22)
        Me.TableBox.TabIndex = 10
        '
        'OkBtn
        '
        Me.OkBtn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OkBtn.Location = New System.Drawing.Point(40, 236)
        Me.OkBtn.Name = "OkBtn"
        Me.OkBtn.Size = New System.Drawing.Size(72, 20)
        Me.OkBtn.TabIndex = 11
        Me.OkBtn.Text = "OK"
        '
        'CancelBtn
        '
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Location = New System.Drawing.Point(134, 236)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(72, 20)
        Me.CancelBtn.TabIndex = 12
        Me.CancelBtn.Text = "Отмена"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(13, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(217, 158)
        Me.Label2.Text = "-"
        '
        'FormOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OkBtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableBox)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "FormOptions"
        Me.Text = "Настройки"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableBox As System.Windows.Forms.ComboBox
    Friend WithEvents OkBtn As System.Windows.Forms.Button
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

    End Class
