''' <summary>
''' Holds the interface language code and every translatable message string, and fills them for
''' Russian or English. Perevod first sets the version string, then checks YAZ for an exact "ru" or
''' "en". It assigns the p-strings that other code shows in messages and prompts, and writes menu
''' captions, grid column headers and help texts straight onto controls of FF and AboutBox. YAZ has
''' to be set before Perevod runs. For any other value only Vers changes, and every p-string keeps
''' its previous content, which is Nothing if it was never assigned.
''' </summary>
Module MIR
    'рус\англ
    Public YAZ As String

    'переводимые переменные
    Public p01 As String
    Public p02 As String
    Public p03 As String
    Public p04 As String
    Public p05 As String
    Public p06 As String
    Public p07 As String
    Public p08 As String
    Public p09 As String
    Public p10 As String
    Public p11 As String
    Public p12 As String
    Public p13 As String
    Public p14 As String
    Public p15 As String
    Public p16 As String
    Public p17 As String
    Public p18 As String
    Public p19 As String
    Public p20 As String
    Public p21 As String
    Public p22 As String
    Public p23 As String
    Public p24 As String
    Public p25 As String
    Public p26 As String
    Public p27 As String
    Public p28 As String
    Public p29 As String
    Public p30 As String
    Public p31 As String
    Public p32 As String
    Public p33 As String
    Public p34 As String
    Public p35 As String
    Public p36 As String
    Public p37 As String
    Public p38 As String
    Public p39 As String
    Public p40 As String
    Public p41 As String
    Public p42 As String

    'переменные
    Public Vers As String 'версия прги

    'перевод
    Sub Perevod()
        ' Vers is assigned before the language test, so it is set for any YAZ, and both branches
        ' can show it in AboutBox.Label2.
        Vers = "RHAM 5.3.3"

        If YAZ = "ru" Then

            ' Several strings read as a prefix and suffix around a file name. For example, p02 &
            ' name & p03 gives "Файл name поврежден". In the English branch p02 ends with "(" and
            ' p03 starts with ")", so the name comes out in parentheses. In the same way, p20
            ' followed by p21 forms one sentence.
            p01 = "Ошибка при вводе данных."
            p02 = "Файл "
            p03 = " поврежден"
            p04 = "У файла "
            p05 = " повреждена структура."
            p06 = "Пробуем исправить..."
            p07 = "Ошибка."
            p08 = "Файл "
            p09 = " исправлен."
            p10 = "Файл "
            p11 = " исправить не удалось."
            p12 = "Удалить характеристику авто?"
            p13 = "Последнюю характеристику удалить нельзя."
            p14 = "Сохранить"
            p15 = "Удалить авто "
            p16 = "Единственное авто удалить нельзя."
            p17 = "Как будем называть новое авто?"
            p18 = "Добавить авто."
            p19 = "Такое название уже есть!"
            p20 = "Название не должно содержать пробелы"
            p21 = " и не может содержать более 32 символа."
            p22 = "Файл "
            p23 = "занят другой программой и не может быть перезаписан."
            p24 = "Файл занят."
            p25 = "Ошибка № "
            p26 = "Пожалуйста, сообщите автору программы:"
            p27 = "e-mail: author@mail.example"
            p28 = "ICQ: 123-456-789"
            p29 = "Ошибка № "
            p30 = "Файл "
            p31 = " имеет неверную структуру."

            ' Captions are written directly to the controls rather than kept in p-fields, so they
            ' change as soon as Perevod runs. Calling it again with another YAZ overwrites them.
            FF.ToolStripMenuItem2.Text = "Удалить авто (выделенное)"
            FF.ToolStripMenuItem4.Text = "Создать новое авто"
            FF.OpToolStripMenuItem.Text = "Открыть"
            FF.GfToolStripMenuItem.Text = "Дополнительно"
            FF.SysNameToolStripMenuItem.Text = "Системные имена"
            FF.RealNameToolStripMenuItem.Text = "Реальные имена"
            FF.FaqToolStripMenuItem.Text = "Справка"
            FF.tip.HeaderText = "Тип"
            FF.Column1.HeaderText = "№"
            FF.Column2.HeaderText = "Значение"
            FF.Column3.HeaderText = "Описание"


            ' The help text numbers items 1 to 9 in the same order as p33 to p41. If a caption is
            ' changed or reordered here, the matching line in RichTextBox1 needs the same change.
            AboutBox.Text = "Помощь"
            p33 = "Характеристика / всего характеристик"
            p34 = "Предыдущая"
            p35 = "Следующая"
            p36 = "Добавить"
            p37 = "Удалить"
            p38 = "Копировать"
            p39 = "Вставить"
            p40 = "Загрузить из файла"
            p41 = "Сохранить в файл"
            p42 = "Найти"
            ' Lines are separated with vbLf only, and a double vbLf leaves a blank line between
            ' paragraphs.
            AboutBox.RichTextBox1.Text = "1) Характеристика / всего характеристик" & vbLf & "2) Предыдущая" & vbLf & "3) Следующая" & vbLf & "4) Добавить" & vbLf & "5) Удалить" & vbLf & "6) Копировать" & vbLf & "7) Вставить" & vbLf & "8) Загрузить из файла" & vbLf & "9) Сохранить в файл" & vbLf & vbLf & "Чтобы появилась возможность выбора между системными и реальными названиями машин, положите в папку с программой файл carcyclopedia.def." & vbLf & vbLf & "Для добавления\удаления новой машины, щелкните правой кнопкой мыши по списку машин." & vbLf & vbLf & "Файл opis.ops, находящийся в архиве с программой, должен лежать в папке, куда вы извлечёте программу. В нём содержатся описания значений характеристик машин." & "При запуске программы без файла opis.ops, данный файл создастся пустой."
            AboutBox.Label2.Text = Vers
            AboutBox.Label3.Text = "Программа для редактирования настроек автомобилей в игре Mafia."
            ' Each continued piece starts with vbCr right after the previous vbLf, so every break
            ' in Label4 is the pair LF then CR.
            AboutBox.Label4.Text = "___________________" & vbLf & _
                                    vbCr & "Автор: Fenlevan" & vbLf & _
                                    vbCr & "e-mail: author@mail.example" & vbLf & _
                                    vbCr & vbLf & vbCr & "Февраль, 2010 год."




            ' Return ends Perevod after the Russian texts are set, so the "en" comparison below is
            ' never reached for "ru".
            Return

        End If

        ' The English branch assigns the same p-fields and controls as the Russian one. A string
        ' added to one branch must be added to the other, or it stays as last set when the
        ' language switches.
        If YAZ = "en" Then
            p01 = "Error in data entry."
            p02 = "The file ("
            p03 = ") is damaged."
            p04 = "A file ("
            p05 = ") structure is damaged."
            p06 = "Try to correct..."
            p07 = "Error."
            p08 = "The file ("
            p09 = ") is corrected."
            p10 = "The file ("
            p11 = ") was unable to fix."
            p12 = "Remove car settings?"
            p13 = "The latter configuration can not be removed."
            p14 = "Save"
            p15 = "Remove сar "
            p16 = "The only car you can not remove it."
            p17 = "It will call the new car?"
            p18 = "Add car."
            p19 = "This name is already there!"
            p20 = "The name can not contain spaces"
            p21 = " and may not contain more than 32 characters"
            p22 = "The file "
            p23 = "is busy with another program and can not be overwritten."
            p24 = "The file is busy."
            p25 = "Error  "
            p26 = "Please inform the author of the program:"
            p27 = "e-mail: author@mail.example"
            p28 = "ICQ: 123-456-789"
            p29 = "Error "
            p30 = "The file ("
            p31 = ") has the wrong structure."

            ' As in the Russian branch, these captions are overwritten on every call, so the last
            ' language applied wins.
            FF.ToolStripMenuItem2.Text = "Remove car (selected)"
            FF.ToolStripMenuItem4.Text = "Create a new car"
            FF.OpToolStripMenuItem.Text = "Open"
            FF.GfToolStripMenuItem.Text = "Advanced"
            FF.SysNameToolStripMenuItem.Text = "System names of cars"
            FF.RealNameToolStripMenuItem.Text = "Real names of cars"
            FF.FaqToolStripMenuItem.Text = "Help"
            FF.tip.HeaderText = "Type"
            FF.Column1.HeaderText = "#"
            FF.Column2.HeaderText = "Value"
            FF.Column3.HeaderText = "Description"

            AboutBox.Text = "Help"
            p33 = "Setting / all settings"
            p34 = "Previous"
            p35 = "Next"
            p36 = "Add"
            p37 = "Remove"
            p38 = "Copy"
            p39 = "Paste"
            p40 = "Import from File"
            p41 = "Export to a File"
            p42 = "Find"
            AboutBox.RichTextBox1.Text = "1) Setting / all settings" & vbLf & "2) Previous" & vbLf & "3) Next" & vbLf & "4) Add" & vbLf & "5) Remove" & vbLf & "6) Copy" & vbLf & "7) Paste" & vbLf & "8) Import from File" & vbLf & "9) Export to a File" & vbLf & vbLf & "To have a choice between the system and the real names of cars, put in a folder with RHAM the file carcyclopedia.def." & vbLf & vbLf & "To add \ delete the new car, right-click on the list of cars."
            AboutBox.Label2.Text = Vers
            AboutBox.Label3.Text = "A program for editing the settings of cars in the game Mafia."
            AboutBox.Label4.Text = "___________________" & vbLf & _
                                    vbCr & "Author: Fenlevan" & vbLf & _
                                    vbCr & "e-mail: author@mail.example" & vbLf & _
                                    vbCr & vbLf & vbCr & "February, 2010."

        End If
    End Sub

End Module
