''' <summary>
''' Shows fixed usage instructions in a read-only, vertically scrolling text box that fills the
''' window.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Help
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = "Как пользоваться программой GPON" & vbCrLf &
            "" & vbCrLf &
            "1. Введите показания линий в поля «Показание 1» - «Показание 10» (дробную часть отделяйте точкой, например 10.4) и допуск группировки в поле «Допуск»." & vbCrLf &
            "2. Нажмите «Расчет выборки». Показания, отличающиеся от первого показания группы меньше чем на допуск, объединяются в группу; показание переходит в более позднюю группу, если оно ближе к ее первому показанию. Получается не больше пяти групп. В полях «Группа 1» - «Группа 5» показаны номера показаний (цифра 0 - первое показание), в полях «Максимум» - наибольшее показание группы, ниже - количество показаний и групп." & vbCrLf &
            "3. Введите потери на ступень и потери сплиттеров 1x2 - 1x10." & vbCrLf &
            "4. Нажмите «Расчет». Программа перебирает схемы сплиттеров для найденных групп и выбирает схему с наименьшими наихудшими потерями; они показаны в поле «Наихудшие потери»." & vbCrLf &
            "5. Таблица «Схема сплиттеров» показывает выбранную схему: строка - ветвь к группе, слева направо - сплиттеры от корня (запись a.b означает, что сплиттер 1xa питает сплиттер 1xb, 1 - ступени нет), в последнем столбце - число показаний группы. Таблица «Потери по схеме» показывает потери выбранной схемы. Кнопка «Показать таблицы» выводит обе таблицы снова." & vbCrLf &
            "6. Кнопка «Выход» и пункт меню «Выход» закрывают программу."
        Me.ClientSize = New System.Drawing.Size(520, 360)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Help"
        Me.Text = "Помощь"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
