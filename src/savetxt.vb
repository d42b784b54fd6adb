''' <summary>
''' Writes a plain-text report of a busbar thermal short-circuit withstand calculation by copying
''' the current text of controls on Nagrev into fixed Russian labels with units. The single
''' procedure opens the file and writes a common header. It then picks one of four report layouts
''' from the calculation-type selector. Two of those layouts also pick one of four bus profile
''' blocks from ComboBox1. Nothing is computed here: results must already be in Nagrev's result
''' boxes and labels before the call, or the report carries whatever text they hold, including empty
''' strings.
''' </summary>
Module savetxt

    ''' <summary>
    ''' Creates or overwrites FileName and fills it in one pass. FileName is typed Object and goes
    ''' straight to FileOpen, so at run time it must convert to a usable path string. Every line
    ''' uses the same file number, which is released only by the FileClose at the end.
    ''' </summary>
    Sub savetxtProc(ByVal FileName As Object)
        '         FileName с имеем файла
        Dim FileNum As Short
        ' FreeFile hands out the next unused file number, so this report can be written while
        ' other files are open through the same file-number API.
        FileNum = FreeFile()
        ' OpenMode.Output truncates an existing file, so an earlier report under the same name is
        ' replaced, not appended to.
        FileOpen(FileNum, FileName, OpenMode.Output)
        ' The header is written on every call, even when no calculation type is selected.
        PrintLine(FileNum, "     *************************************************")
        PrintLine(FileNum, "     *               Инженерная группа               *")
        PrintLine(FileNum, "     *                ПРОЕКТНОЕ БЮРО                 *")
        PrintLine(FileNum, "     *************************************************")
        PrintLine(FileNum, "     *             ПРОГРАММА ''TERMST''              *")
        PrintLine(FileNum, "     *************************************************")
        ' Separator lines are space-padded strings, so the report's blank lines actually contain
        ' spaces.
        PrintLine(FileNum, "                                                      ")
        PrintLine(FileNum, "        РАСЧЕТ НАГРУЗОЧНОЙ СПОСОБНОСТИ ТРУБЧАТЫХ ШИН  ")
        PrintLine(FileNum, "                                                      ")
        PrintLine(FileNum, "                     ИСХОДНЫЕ ДАННЫЕ                  ")
        PrintLine(FileNum, "                                                      ")
        ' The selector's display text names the calculation type, but the branches below key off
        ' SelectedIndex. Reordering the selector's items therefore changes which layout is written
        ' while this line still prints the new text. If SelectedIndex is -1 or above 3, the file
        ' ends after this line and one blank line.
        PrintLine(FileNum, "ВИД РАСЧЕТА: " & Nagrev.ToolStripComboBox1.Text)
        PrintLine(FileNum, "                                             ")
        ' Index 0 checks a given bus. It writes the full system, material and bus data, then the
        ' resulting short-circuit temperature, its rise, and a pass/fail verdict.
        If Nagrev.ToolStripComboBox1.SelectedIndex = 0 Then
            PrintLine(FileNum, "ПАРАМЕТРЫ СИСТЕМЫ:")
            ' The three system fields (duration, RMS periodic current, aperiodic decay constant)
            ' repeat unchanged in layouts 0, 1 and 3. Layout 2 drops the current line.
            PrintLine(FileNum, "     Продолжительность КЗ................................. " & Nagrev.TextBox19.Text & " с")
            PrintLine(FileNum, "     Действ. значение периодической составл. тока КЗ...... " & Nagrev.TextBox18.Text & " кА")
            PrintLine(FileNum, "     Постоянная времени затухания апериод. сост.тока КЗ... " & Nagrev.TextBox17.Text & " с")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "ПАРАМЕТРЫ МАТЕРИАЛА ШИНЫ:")
            ' Combo4 supplies the alloy grade name. The numeric properties below come from
            ' separate text boxes, so the printed grade and values can disagree if the boxes were
            ' edited by hand.
            PrintLine(FileNum, "Марка сплава: " & Nagrev.Combo4.Text)
            ' The material block is identical in layouts 0, 1 and 2. Each reference value is
            ' paired with the temperature it applies to: Text2 for resistivity, TextBox3 for heat
            ' capacity.
            PrintLine(FileNum, "     Удельное электрическое сопротивление шины............ " & Nagrev.Text1.Text & " Ом*м")
            PrintLine(FileNum, "     при температуре...................................... " & Nagrev.Text2.Text & " град С")
            PrintLine(FileNum, "     Температурный коэфф. эл. сопротивления............... " & Nagrev.TextBox2.Text & " 1/град С")
            PrintLine(FileNum, "     Удельная теплоемкость................................ " & Nagrev.TextBox1.Text & " Дж/(кг*К)")
            PrintLine(FileNum, "     при температуре...................................... " & Nagrev.TextBox3.Text & " град С")
            PrintLine(FileNum, "     Температурный коэфф. теплоемкости.................... " & Nagrev.TextBox5.Text & " 1/град С")
            PrintLine(FileNum, "     Плотность материала.................................. " & Nagrev.TextBox4.Text & " кг/м^3")
            PrintLine(FileNum, "                                                      ")
            ' ComboBox1.SelectedIndex chooses the profile block: 0 takes width and thickness, 1
            ' outer diameter and wall, 2 wall height and wall, 3 the area itself. With no profile
            ' selected, no block is written. The initial and allowable temperatures then vanish as
            ' well, since only these blocks print them.
            If Nagrev.ComboBox1.SelectedIndex = 0 Then
                PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
                PrintLine(FileNum, "Профиль шины: " & Nagrev.ComboBox1.Text)
                PrintLine(FileNum, "     Ширина шины.......................................... " & Nagrev.TextBox12.Text & " мм")
                PrintLine(FileNum, "     Толщина шины......................................... " & Nagrev.TextBox11.Text & " мм")
                PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
                PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            End If
            If Nagrev.ComboBox1.SelectedIndex = 1 Then
                PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
                PrintLine(FileNum, "Профиль шины: " & Nagrev.ComboBox1.Text)
                PrintLine(FileNum, "     Внешний диаметр шины................................. " & Nagrev.TextBox10.Text & " мм")
                ' TextBox8 holds the wall thickness for both profile 1 and profile 2, so one box
                ' feeds two blocks in each of layouts 0 and 2.
                PrintLine(FileNum, "     Толщина стенки....................................... " & Nagrev.TextBox8.Text & " мм")
                PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
                PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            End If
            If Nagrev.ComboBox1.SelectedIndex = 2 Then
                PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
                PrintLine(FileNum, "Профиль шины: " & Nagrev.ComboBox1.Text)
                PrintLine(FileNum, "     Высота стенки шины................................... " & Nagrev.TextBox9.Text & " мм")
                PrintLine(FileNum, "     Толщина стенки....................................... " & Nagrev.TextBox8.Text & " мм")
                PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
                PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            End If
            If Nagrev.ComboBox1.SelectedIndex = 3 Then
                PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
                PrintLine(FileNum, "Профиль шины: " & Nagrev.ComboBox1.Text)
                ' For profile 3 the area is an input. The results section still prints TextBox21
                ' as the area, so the report shows two area lines.
                PrintLine(FileNum, "     Площадь поперечного cечения шины..................... " & Nagrev.TextBox7.Text & " мм^2")
                PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
                PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            End If
            ' Results start here for layout 0. Every value below is copied as displayed text with
            ' a fixed unit appended, so the number format is whatever the result boxes show.
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "                   РЕЗУЛЬТАТЫ РАСЧЕТА                 ")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "Площадь поперечного cечения шины.......................... " & Nagrev.TextBox21.Text & " мм^2")
            PrintLine(FileNum, "Интеграл Джоуля........................................... " & Nagrev.Text3.Text & " кА^2*c")
            PrintLine(FileNum, "Температура шины при КЗ................................... " & Nagrev.Text6.Text & " град С")
            PrintLine(FileNum, "Приращение температуры шины при КЗ........................ " & Nagrev.TextBox22.Text & " град С")
            ' Two independent Visible checks decide the verdict: Label1 gives the pass line,
            ' Label22 the two fail lines. Nothing here makes them exclusive. If both labels are
            ' visible, both verdicts are written. If neither is, the report ends with no verdict.
            If Nagrev.Label1.Visible = True Then
                PrintLine(FileNum, "                                                      ")
                PrintLine(FileNum, "Температура шины не превышает допустимого значения")
            End If
            If Nagrev.Label22.Visible = True Then
                PrintLine(FileNum, "                                                      ")
                PrintLine(FileNum, "Температура шины при КЗ больше допустимого значения!")
                PrintLine(FileNum, "Шина не удовлетворяет условию термической стойкости!")
            End If
        End If
        '------------
        If Nagrev.ToolStripComboBox1.SelectedIndex = 1 Then
            PrintLine(FileNum, "ПАРАМЕТРЫ СИСТЕМЫ:")
            PrintLine(FileNum, "     Продолжительность КЗ................................. " & Nagrev.TextBox19.Text & " с")
            PrintLine(FileNum, "     Действ. значение периодической составл. тока КЗ...... " & Nagrev.TextBox18.Text & " кА")
            PrintLine(FileNum, "     Постоянная времени затухания апериод. сост.тока КЗ... " & Nagrev.TextBox17.Text & " с")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "ПАРАМЕТРЫ МАТЕРИАЛА ШИНЫ:")
            PrintLine(FileNum, "Марка сплава: " & Nagrev.Combo4.Text)
            PrintLine(FileNum, "     Удельное электрическое сопротивление шины............ " & Nagrev.Text1.Text & " Ом*м")
            PrintLine(FileNum, "     при температуре...................................... " & Nagrev.Text2.Text & " град С")
            PrintLine(FileNum, "     Температурный коэфф. эл. сопротивления............... " & Nagrev.TextBox2.Text & " 1/град С")
            PrintLine(FileNum, "     Удельная теплоемкость................................ " & Nagrev.TextBox1.Text & " Дж/(кг*К)")
            PrintLine(FileNum, "     при температуре...................................... " & Nagrev.TextBox3.Text & " град С")
            PrintLine(FileNum, "     Температурный коэфф. теплоемкости.................... " & Nagrev.TextBox5.Text & " 1/град С")
            PrintLine(FileNum, "     Плотность материала.................................. " & Nagrev.TextBox4.Text & " кг/м^3")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
            PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
            PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "                   РЕЗУЛЬТАТЫ РАСЧЕТА                 ")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "Интеграл Джоуля........................................... " & Nagrev.Text3.Text & " кА^2*c")
            ' Text4 appears only in this layout. It is the single place the thermally stable area
            ' is written.
            PrintLine(FileNum, "Площадь термически стойкого сечения шины.................. " & Nagrev.Text4.Text & " мм^2")
        End If
        '------------------
        If Nagrev.ToolStripComboBox1.SelectedIndex = 2 Then
            PrintLine(FileNum, "ПАРАМЕТРЫ СИСТЕМЫ:")
            PrintLine(FileNum, "     Продолжительность КЗ................................. " & Nagrev.TextBox19.Text & " с")
            PrintLine(FileNum, "     Постоянная времени затухания апериод. сост.тока КЗ... " & Nagrev.TextBox17.Text & " с")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "ПАРАМЕТРЫ МАТЕРИАЛА ШИНЫ:")
            PrintLine(FileNum, "Марка сплава: " & Nagrev.Combo4.Text)
            PrintLine(FileNum, "     Удельное электрическое сопротивление шины............ " & Nagrev.Text1.Text & " Ом*м")
            PrintLine(FileNum, "     при температуре...................................... " & Nagrev.Text2.Text & " град С")
            PrintLine(FileNum, "     Температурный коэфф. эл. сопротивления............... " & Nagrev.TextBox2.Text & " 1/град С")
            PrintLine(FileNum, "     Удельная теплоемкость................................ " & Nagrev.TextBox1.Text & " Дж/(кг*К)")
            PrintLine(FileNum, "     при температуре...................................... " & Nagrev.TextBox3.Text & " град С")
            PrintLine(FileNum, "     Температурный коэфф. теплоемкости.................... " & Nagrev.TextBox5.Text & " 1/град С")
            PrintLine(FileNum, "     Плотность материала.................................. " & Nagrev.TextBox4.Text & " кг/м^3")
            PrintLine(FileNum, "                                                      ")
            If Nagrev.ComboBox1.SelectedIndex = 0 Then
                PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
                PrintLine(FileNum, "Профиль шины: " & Nagrev.ComboBox1.Text)
                PrintLine(FileNum, "     Ширина шины.......................................... " & Nagrev.TextBox12.Text & " мм")
                PrintLine(FileNum, "     Толщина шины......................................... " & Nagrev.TextBox11.Text & " мм")
                PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
                PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            End If
            If Nagrev.ComboBox1.SelectedIndex = 1 Then
                PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
                PrintLine(FileNum, "Профиль шины: " & Nagrev.ComboBox1.Text)
                PrintLine(FileNum, "     Внешний диаметр шины................................. " & Nagrev.TextBox10.Text & " мм")
                PrintLine(FileNum, "     Толщина стенки....................................... " & Nagrev.TextBox8.Text & " мм")
                PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
                PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            End If
            If Nagrev.ComboBox1.SelectedIndex = 2 Then
                PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
                PrintLine(FileNum, "Профиль шины: " & Nagrev.ComboBox1.Text)
                PrintLine(FileNum, "     Высота стенки шины................................... " & Nagrev.TextBox9.Text & " мм")
                PrintLine(FileNum, "     Толщина стенки....................................... " & Nagrev.TextBox8.Text & " мм")
                PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
                PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            End If
            If Nagrev.ComboBox1.SelectedIndex = 3 Then
                PrintLine(FileNum, "ПАРАМЕТРЫ ШИНЫ:")
                PrintLine(FileNum, "Профиль шины: " & Nagrev.ComboBox1.Text)
                PrintLine(FileNum, "     Площадь поперечного cечения шины..................... " & Nagrev.TextBox7.Text & " мм^2")
                PrintLine(FileNum, "     Начальная (до КЗ) температура шины................... " & Nagrev.TextBox6.Text & " град С")
                PrintLine(FileNum, "     Допустимая температура нагрева при КЗ................ " & Nagrev.TextBox13.Text & " град С")
            End If
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "                   РЕЗУЛЬТАТЫ РАСЧЕТА                 ")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "Площадь поперечного cечения шины.......................... " & Nagrev.TextBox21.Text & " мм^2")
            ' For example, with type 2 and profile 1 selected, the file holds: header, type name,
            ' duration and time constant, material block, outer diameter, wall thickness, the two
            ' temperatures, the area from TextBox21, and then this current from Text5.
            PrintLine(FileNum, "Допустимый ток термической стойкости...................... " & Nagrev.Text5.Text & " кА")
        End If
        ' Index 3 needs only system data. It writes the three system fields and the Joule
        ' integral, with no material or bus sections and no verdict.
        If Nagrev.ToolStripComboBox1.SelectedIndex = 3 Then
            PrintLine(FileNum, "ПАРАМЕТРЫ СИСТЕМЫ:")
            PrintLine(FileNum, "     Продолжительность КЗ................................. " & Nagrev.TextBox19.Text & " с")
            PrintLine(FileNum, "     Действ. значение периодической составл. тока КЗ...... " & Nagrev.TextBox18.Text & " кА")
            PrintLine(FileNum, "     Постоянная времени затухания апериод. сост.тока КЗ... " & Nagrev.TextBox17.Text & " с")
            PrintLine(FileNum, "                                                      ")
            PrintLine(FileNum, "                   РЕЗУЛЬТАТЫ РАСЧЕТА                 ")
            PrintLine(FileNum, "                                                      ")
            ' Text3 feeds the Joule integral line in layouts 0, 1 and 3. Whatever produced that
            ' value must have run before this procedure, whichever of the three layouts is chosen.
            PrintLine(FileNum, "Интеграл Джоуля........................................... " & Nagrev.Text3.Text & " кА^2*c")
        End If
        '------
        FileClose(FileNum)
    End Sub
End Module
