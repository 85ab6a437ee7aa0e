<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1

    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ВыходToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ПомощьToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.СвязьToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.СвязьToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ВыходToolStripMenuItem, Me.ПомощьToolStripMenuItem, Me.СвязьToolStripMenuItem, Me.СвязьToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(890, 24)
        Me.ВыходToolStripMenuItem.Name = "ВыходToolStripMenuItem"
        Me.ВыходToolStripMenuItem.Text = "Выход"
        Me.ПомощьToolStripMenuItem.Name = "ПомощьToolStripMenuItem"
        Me.ПомощьToolStripMenuItem.Text = "Помощь"
        Me.СвязьToolStripMenuItem.Name = "СвязьToolStripMenuItem"
        Me.СвязьToolStripMenuItem.Text = "Связь"
        Me.СвязьToolStripMenuItem1.Name = "СвязьToolStripMenuItem1"
        Me.СвязьToolStripMenuItem1.Text = "Связь"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Text = "Показание 1"
        Me.Label1.Name = "Label1"
        Me.TextBox1.Location = New System.Drawing.Point(110, 36)
        Me.TextBox1.Size = New System.Drawing.Size(70, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 65)
        Me.Label2.Text = "Показание 2"
        Me.Label2.Name = "Label2"
        Me.TextBox2.Location = New System.Drawing.Point(110, 62)
        Me.TextBox2.Size = New System.Drawing.Size(70, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 91)
        Me.Label3.Text = "Показание 3"
        Me.Label3.Name = "Label3"
        Me.TextBox3.Location = New System.Drawing.Point(110, 88)
        Me.TextBox3.Size = New System.Drawing.Size(70, 20)
        Me.TextBox3.Name = "TextBox3"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 117)
        Me.Label4.Text = "Показание 4"
        Me.Label4.Name = "Label4"
        Me.TextBox4.Location = New System.Drawing.Point(110, 114)
        Me.TextBox4.Size = New System.Drawing.Size(70, 20)
        Me.TextBox4.Name = "TextBox4"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 143)
        Me.Label5.Text = "Показание 5"
        Me.Label5.Name = "Label5"
        Me.TextBox5.Location = New System.Drawing.Point(110, 140)
        Me.TextBox5.Size = New System.Drawing.Size(70, 20)
        Me.TextBox5.Name = "TextBox5"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 169)
        Me.Label6.Text = "Показание 6"
        Me.Label6.Name = "Label6"
        Me.TextBox6.Location = New System.Drawing.Point(110, 166)
        Me.TextBox6.Size = New System.Drawing.Size(70, 20)
        Me.TextBox6.Name = "TextBox6"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 195)
        Me.Label7.Text = "Показание 7"
        Me.Label7.Name = "Label7"
        Me.TextBox7.Location = New System.Drawing.Point(110, 192)
        Me.TextBox7.Size = New System.Drawing.Size(70, 20)
        Me.TextBox7.Name = "TextBox7"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 221)
        Me.Label8.Text = "Показание 8"
        Me.Label8.Name = "Label8"
        Me.TextBox8.Location = New System.Drawing.Point(110, 218)
        Me.TextBox8.Size = New System.Drawing.Size(70, 20)
        Me.TextBox8.Name = "TextBox8"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 247)
        Me.Label9.Text = "Показание 9"
        Me.Label9.Name = "Label9"
        Me.TextBox9.Location = New System.Drawing.Point(110, 244)
        Me.TextBox9.Size = New System.Drawing.Size(70, 20)
        Me.TextBox9.Name = "TextBox9"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 273)
        Me.Label10.Text = "Показание 10"
        Me.Label10.Name = "Label10"
        Me.TextBox10.Location = New System.Drawing.Point(110, 270)
        Me.TextBox10.Size = New System.Drawing.Size(70, 20)
        Me.TextBox10.Name = "TextBox10"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 299)
        Me.Label20.Text = "Допуск"
        Me.Label20.Name = "Label20"
        Me.TextBox20.Location = New System.Drawing.Point(110, 296)
        Me.TextBox20.Size = New System.Drawing.Size(70, 20)
        Me.TextBox20.Name = "TextBox20"
        Me.Button2.Location = New System.Drawing.Point(12, 326)
        Me.Button2.Size = New System.Drawing.Size(168, 26)
        Me.Button2.Text = "Расчет выборки"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Name = "Button2"
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(12, 357)
        Me.Label37.Text = "Количество показаний:"
        Me.Label37.Name = "Label37"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(150, 357)
        Me.Label22.Name = "Label22"
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(12, 379)
        Me.Label38.Text = "Количество групп:"
        Me.Label38.Name = "Label38"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(150, 379)
        Me.Label25.Name = "Label25"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(200, 39)
        Me.Label11.Text = "Группа 1"
        Me.Label11.Name = "Label11"
        Me.TextBox11.Location = New System.Drawing.Point(270, 36)
        Me.TextBox11.Size = New System.Drawing.Size(90, 20)
        Me.TextBox11.Name = "TextBox11"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(375, 39)
        Me.Label21.Text = "Максимум 1"
        Me.Label21.Name = "Label21"
        Me.TextBox21.Location = New System.Drawing.Point(460, 36)
        Me.TextBox21.Size = New System.Drawing.Size(70, 20)
        Me.TextBox21.Name = "TextBox21"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(200, 65)
        Me.Label14.Text = "Группа 2"
        Me.Label14.Name = "Label14"
        Me.TextBox14.Location = New System.Drawing.Point(270, 62)
        Me.TextBox14.Size = New System.Drawing.Size(90, 20)
        Me.TextBox14.Name = "TextBox14"
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(375, 65)
        Me.Label35.Text = "Максимум 2"
        Me.Label35.Name = "Label35"
        Me.TextBox22.Location = New System.Drawing.Point(460, 62)
        Me.TextBox22.Size = New System.Drawing.Size(70, 20)
        Me.TextBox22.Name = "TextBox22"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(200, 91)
        Me.Label15.Text = "Группа 3"
        Me.Label15.Name = "Label15"
        Me.TextBox15.Location = New System.Drawing.Point(270, 88)
        Me.TextBox15.Size = New System.Drawing.Size(90, 20)
        Me.TextBox15.Name = "TextBox15"
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(375, 91)
        Me.Label23.Text = "Максимум 3"
        Me.Label23.Name = "Label23"
        Me.TextBox23.Location = New System.Drawing.Point(460, 88)
        Me.TextBox23.Size = New System.Drawing.Size(70, 20)
        Me.TextBox23.Name = "TextBox23"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(200, 117)
        Me.Label16.Text = "Группа 4"
        Me.Label16.Name = "Label16"
        Me.TextBox16.Location = New System.Drawing.Point(270, 114)
        Me.TextBox16.Size = New System.Drawing.Size(90, 20)
        Me.TextBox16.Name = "TextBox16"
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(375, 117)
        Me.Label24.Text = "Максимум 4"
        Me.Label24.Name = "Label24"
        Me.TextBox24.Location = New System.Drawing.Point(460, 114)
        Me.TextBox24.Size = New System.Drawing.Size(70, 20)
        Me.TextBox24.Name = "TextBox24"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(200, 143)
        Me.Label17.Text = "Группа 5"
        Me.Label17.Name = "Label17"
        Me.TextBox17.Location = New System.Drawing.Point(270, 140)
        Me.TextBox17.Size = New System.Drawing.Size(90, 20)
        Me.TextBox17.Name = "TextBox17"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(375, 143)
        Me.Label36.Text = "Максимум 5"
        Me.Label36.Name = "Label36"
        Me.TextBox25.Location = New System.Drawing.Point(460, 140)
        Me.TextBox25.Size = New System.Drawing.Size(70, 20)
        Me.TextBox25.Name = "TextBox25"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(200, 195)
        Me.Label13.Text = "Потери на ступень"
        Me.Label13.Name = "Label13"
        Me.TextBox13.Location = New System.Drawing.Point(330, 192)
        Me.TextBox13.Size = New System.Drawing.Size(70, 20)
        Me.TextBox13.Name = "TextBox13"
        Me.Button3.Location = New System.Drawing.Point(200, 244)
        Me.Button3.Size = New System.Drawing.Size(160, 26)
        Me.Button3.Text = "Показать таблицы"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Name = "Button3"
        Me.Button4.Location = New System.Drawing.Point(200, 274)
        Me.Button4.Size = New System.Drawing.Size(160, 26)
        Me.Button4.Text = "Выход"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Name = "Button4"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(560, 39)
        Me.Label26.Text = "Потери 1x2"
        Me.Label26.Name = "Label26"
        Me.TextBox26.Location = New System.Drawing.Point(660, 36)
        Me.TextBox26.Size = New System.Drawing.Size(70, 20)
        Me.TextBox26.Name = "TextBox26"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(560, 65)
        Me.Label27.Text = "Потери 1x3"
        Me.Label27.Name = "Label27"
        Me.TextBox27.Location = New System.Drawing.Point(660, 62)
        Me.TextBox27.Size = New System.Drawing.Size(70, 20)
        Me.TextBox27.Name = "TextBox27"
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(560, 91)
        Me.Label28.Text = "Потери 1x4"
        Me.Label28.Name = "Label28"
        Me.TextBox28.Location = New System.Drawing.Point(660, 88)
        Me.TextBox28.Size = New System.Drawing.Size(70, 20)
        Me.TextBox28.Name = "TextBox28"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(560, 117)
        Me.Label29.Text = "Потери 1x5"
        Me.Label29.Name = "Label29"
        Me.TextBox29.Location = New System.Drawing.Point(660, 114)
        Me.TextBox29.Size = New System.Drawing.Size(70, 20)
        Me.TextBox29.Name = "TextBox29"
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(560, 143)
        Me.Label30.Text = "Потери 1x6"
        Me.Label30.Name = "Label30"
        Me.TextBox30.Location = New System.Drawing.Point(660, 140)
        Me.TextBox30.Size = New System.Drawing.Size(70, 20)
        Me.TextBox30.Name = "TextBox30"
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(560, 169)
        Me.Label31.Text = "Потери 1x7"
        Me.Label31.Name = "Label31"
        Me.TextBox31.Location = New System.Drawing.Point(660, 166)
        Me.TextBox31.Size = New System.Drawing.Size(70, 20)
        Me.TextBox31.Name = "TextBox31"
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(560, 195)
        Me.Label32.Text = "Потери 1x8"
        Me.Label32.Name = "Label32"
        Me.TextBox32.Location = New System.Drawing.Point(660, 192)
        Me.TextBox32.Size = New System.Drawing.Size(70, 20)
        Me.TextBox32.Name = "TextBox32"
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(560, 221)
        Me.Label33.Text = "Потери 1x9"
        Me.Label33.Name = "Label33"
        Me.TextBox33.Location = New System.Drawing.Point(660, 218)
        Me.TextBox33.Size = New System.Drawing.Size(70, 20)
        Me.TextBox33.Name = "TextBox33"
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(560, 247)
        Me.Label34.Text = "Потери 1x10"
        Me.Label34.Name = "Label34"
        Me.TextBox34.Location = New System.Drawing.Point(660, 244)
        Me.TextBox34.Size = New System.Drawing.Size(70, 20)
        Me.TextBox34.Name = "TextBox34"
        Me.Button1.Location = New System.Drawing.Point(560, 274)
        Me.Button1.Size = New System.Drawing.Size(170, 26)
        Me.Button1.Text = "Расчет"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(560, 329)
        Me.Label18.Text = "Наихудшие потери"
        Me.Label18.Name = "Label18"
        Me.TextBox18.Location = New System.Drawing.Point(680, 326)
        Me.TextBox18.Size = New System.Drawing.Size(70, 20)
        Me.TextBox18.Name = "TextBox18"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 409)
        Me.Label12.Text = "Схема сплиттеров"
        Me.Label12.Name = "Label12"
        Me.TextBox12.Location = New System.Drawing.Point(12, 432)
        Me.TextBox12.Size = New System.Drawing.Size(425, 110)
        Me.TextBox12.Multiline = True
        Me.TextBox12.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox12.WordWrap = False
        Me.TextBox12.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.TextBox12.Name = "TextBox12"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(450, 409)
        Me.Label19.Text = "Потери по схеме"
        Me.Label19.Name = "Label19"
        Me.TextBox19.Location = New System.Drawing.Point(450, 432)
        Me.TextBox19.Size = New System.Drawing.Size(425, 110)
        Me.TextBox19.Multiline = True
        Me.TextBox19.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox19.WordWrap = False
        Me.TextBox19.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.TextBox19.Name = "TextBox19"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 550)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "GPON"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ВыходToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ПомощьToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СвязьToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СвязьToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
