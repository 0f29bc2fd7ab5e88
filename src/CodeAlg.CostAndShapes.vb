Partial Module CodeAlg
    Public WithEvents Окно10РасчетАС0 As runB
    ''' <summary>
    ''' Worked example: Обьем 2000, price per kg 300 and markup 20 give a cost of 2000 / 1000 * 300
    ''' = 600, a unit price of 600 * 1.2 = 720 and, with Тираж 50, a run total of 36000. The three
    ''' material preset handlers also call this method directly, with Nothing as the event argument.
    ''' </summary>
    Public Sub Окно10РасчетАС0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        ' Created here and closed by the Zavershit call at the end, so a Return added between the
        ' two would skip Zavershit.
        Dim p As New PropertysSobyt(Окно10РасчетАС0.MyObj, e, Nothing, "Клик")
        ' 1 cm3 is counted as 1 g, so Обьем / 1000 is the piece's weight in kg. Each figure is
        ' computed from the unrounded one before it; only what is shown is rounded.
        Dim sebestoimost As Double = ToDouble(RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text) / 1000 * ToDouble(RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text)
        ' The markup field is a percentage, so 20 becomes a factor of 1.2.
        Dim cena As Double = sebestoimost * (1 + ToDouble(RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text) / 100)
        RunProj.GetObjFromUniqName("Окно1.Надпись11").Props.Text = Props.Round(sebestoimost)
        RunProj.GetObjFromUniqName("Окно1.Надпись13").Props.Text = Props.Round(cena)
        ' The run total multiplies the unrounded unit price and is rounded only once. The rounded
        ' figure is stored in ПамятьСТТираж.
        RunProj.GetObjFromUniqName("Окно1.ПамятьСТТираж").Props.Value = Props.Round(cena * ToDouble(RunProj.GetObjFromUniqName("Окно1.Тираж").Props.Text))
        ' This shows the stored memory value, so the label and ПамятьСТТираж always hold the same
        ' rounded number.
        RunProj.GetObjFromUniqName("Окно1.Надпись14").Props.Text = RunProj.GetObjFromUniqName("Окно1.ПамятьСТТираж").Props.Value
        p.Zavershit()
    End Sub

    Public WithEvents Окно10КнопкаПЛ0 As runB
    Public Sub Окно10КнопкаПЛ0_Click(sender As Object, e As EventArgs)
        ' While the isINITIALIZATED flag is set, the handler returns and changes nothing.
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10КнопкаПЛ0.MyObj, e, Nothing, "Клик")
        ' The preset restores these values from the ПамятьПЛ memory objects, not from the files
        ' that the save handler writes.
        RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text = RunProj.GetObjFromUniqName("Окно1.ПамятьПЛкг").Props.Value
        ' Price and markup are both written before the recalculation call below, so the cost
        ' figures use this material's values.
        RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text = RunProj.GetObjFromUniqName("Окно1.ПамятьПЛнац").Props.Value
        RunProj.GetObjFromUniqName("Окно1.Панель 1").Props.Visible = "Да"
        RunProj.GetObjFromUniqName("Окно1.Антистрес").Props.Text = "Полиуретан+Спецокраска"
        ' Текст1 is the field the address-bar button copies into the browser's Url.
        RunProj.GetObjFromUniqName("Окно1.Текст1").Props.Text = RunProj.GetObjFromUniqName("Окно1.Пластик").Props.Text
        ' These heights are set the same way whichever material button was pressed.
        RunProj.GetObjFromUniqName("Окно1.КнопкаАС").Props.Height = 23
        RunProj.GetObjFromUniqName("Окно1.КнопкаПЛ").Props.Height = 23
        RunProj.GetObjFromUniqName("Окно1.Полимер").Props.Height = 23
        Окно10РасчетАС0_Click(Окно10РасчетАС0, Nothing)
        ' The description is loaded from the file П only after the cost labels are refreshed.
        RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Text = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\\Рисунки\П", "по умолчанию")
        p.Zavershit()
    End Sub

    Public WithEvents Окно10КнопкаПЛсох0 As runB
    ''' <summary>
    ''' Saves the edited price and markup for this material, both to memory for this session and to
    ''' files that the window's Created handler reads at startup.
    ''' </summary>
    Public Sub Окно10КнопкаПЛсох0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10КнопкаПЛсох0.MyObj, e, Nothing, "Клик")
        ' Update memory first so that the next preset click shows these values without reading a
        ' file.
        RunProj.GetObjFromUniqName("Окно1.ПамятьПЛкг").Props.Value = RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text
        RunProj.GetObjFromUniqName("Окно1.ПамятьПЛнац").Props.Value = RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text
        ' Price per kg and markup go to separate files, 2 and 4, using the default setting.
        RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Saveinfile("\\Рисунки\2", RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text, "по умолчанию")
        ' File 4 is also where the other two materials save their markup, and the Created handler
        ' loads all three markups from it. Saving here therefore sets the starting markup of every
        ' material at the next launch.
        RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Saveinfile("\\Рисунки\4", RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text, "по умолчанию")
        p.Zavershit()
    End Sub

    Public WithEvents Окно10КнопкаКуб0 As runB
    ''' <summary>
    ''' The cube button shows Панель 3, which holds the box's three dimension fields.
    ''' </summary>
    Public Sub Окно10КнопкаКуб0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10КнопкаКуб0.MyObj, e, Nothing, "Клик")
        ' Only one of panels 3, 4 and 5 shows at a time. Each shape button sets all three.
        RunProj.GetObjFromUniqName("Окно1.Панель 3").Props.Visible = "Да"
        RunProj.GetObjFromUniqName("Окно1.Панель 4").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно1.Панель 5").Props.Visible = "Нет"
        p.Zavershit()
    End Sub

    Public WithEvents Окно10КнопкаШар0 As runB
    ''' <summary>
    ''' The sphere button shows Панель 4, which holds the diameter field.
    ''' </summary>
    Public Sub Окно10КнопкаШар0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10КнопкаШар0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно1.Панель 3").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно1.Панель 4").Props.Visible = "Да"
        RunProj.GetObjFromUniqName("Окно1.Панель 5").Props.Visible = "Нет"
        p.Zavershit()
    End Sub

    Public WithEvents Окно10КнопкаКонус0 As runB
    ''' <summary>
    ''' Панель 5 is shared with the cylinder button, which shows the same panel. Надпись5 names the
    ''' shape that was chosen, and the visible button decides which formula runs.
    ''' </summary>
    Public Sub Окно10КнопкаКонус0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10КнопкаКонус0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно1.Панель 5").Props.Visible = "Да"
        RunProj.GetObjFromUniqName("Окно1.Панель 4").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно1.Панель 3").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно1.Надпись5").Props.Text = "Конус"
        ' The cone panel shows the cone-volume button and hides the cylinder one.
        RunProj.GetObjFromUniqName("Окно1.КнопкаОбКон").Props.Visible = "Да"
        RunProj.GetObjFromUniqName("Окно1.КнопкаОбЦилиндр").Props.Visible = "Нет"
        p.Zavershit()
    End Sub

    ''' <summary>
    ''' This text box and the two that follow hold the box's height, width and length.
    ''' </summary>
    Public WithEvents Окно10ВысотаК0 As runT
    Public Sub Окно10ВысотаК0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10ВысотаК0.MyObj, e, Nothing, "Клик")
        ' Clicking the field clears it for a new value.
        RunProj.GetObjFromUniqName("Окно1.ВысотаК").Props.Text = ""
        p.Zavershit()
    End Sub

    Public WithEvents Окно10ШиринаК0 As runT
    Public Sub Окно10ШиринаК0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10ШиринаК0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно1.ШиринаК").Props.Text = ""
        p.Zavershit()
    End Sub

    Public WithEvents Окно10ДлинаК0 As runT
    Public Sub Окно10ДлинаК0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10ДлинаК0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно1.ДлинаК").Props.Text = ""
        p.Zavershit()
    End Sub

    Public WithEvents Окно10КнопкаОбКРасч0 As runB
    ''' <summary>
    ''' Multiplies the three dimensions. For example, 10, 20 and 5 give 1000, and the result is
    ''' rounded before it is shown.
    ''' </summary>
    Public Sub Окно10КнопкаОбКРасч0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10КнопкаОбКРасч0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно1.НадписьОбК").Props.Text = Props.Round(ToDouble(RunProj.GetObjFromUniqName("Окно1.ВысотаК").Props.Text) * ToDouble(RunProj.GetObjFromUniqName("Окно1.ДлинаК").Props.Text) * ToDouble(RunProj.GetObjFromUniqName("Окно1.ШиринаК").Props.Text))
        ' The rounded label text is copied into Обьем, which the cost calculation at the top of
        ' this file divides by 1000.
        RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text = RunProj.GetObjFromUniqName("Окно1.НадписьОбК").Props.Text
        p.Zavershit()
    End Sub

    Public WithEvents Окно10ТекстДшара0 As runT
    Public Sub Окно10ТекстДшара0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10ТекстДшара0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно1.ТекстДшара").Props.Text = ""
        p.Zavershit()
    End Sub

    Public WithEvents Окно10КнопкаОбШар0 As runB
    ''' <summary>
    ''' 12.56 / 3 is 4/3 times pi, with pi taken as 3.14. For example, a diameter of 10 gives a
    ''' radius of 5, and 125 * 12.56 / 3 is about 523.33 before rounding.
    ''' </summary>
    Public Sub Окно10КнопкаОбШар0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Return
        Dim p As New PropertysSobyt(Окно10КнопкаОбШар0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно1.НадписьОбШар").Props.Text = Props.Round((ToDouble(RunProj.GetObjFromUniqName("Окно1.ТекстДшара").Props.Text) / 2) ^ 3 * 12.56 / 3)
        ' Box and sphere both write to Обьем, so it holds whichever volume was calculated last.
        RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text = RunProj.GetObjFromUniqName("Окно1.НадписьОбШар").Props.Text
        p.Zavershit()
    End Sub

End Module
