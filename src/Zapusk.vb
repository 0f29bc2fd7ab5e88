''' <summary>
''' The start: builds Окно1 and the hidden form "_Полезные объекты", registers every object under
''' its unique name, joins the handlers that have no Handles clause and runs Окно1.
''' </summary>
Public Module Zapusk
    ''' <summary>
    ''' WinForms and the WebBrowser control need a single-threaded apartment, so the attribute has
    ''' to stay on the entry point.
    ''' </summary>
    <STAThread()>
    Public Sub Main()
        ' Postroit must finish before the message loop starts, because it is what sets
        ' Окно10Окно10; until then the field is Nothing.
        Postroit()
        ' Application.Run shows Окно1 and returns when that form closes. The hidden "_Полезные
        ' объекты" form is built but never shown.
        Application.Run(Окно10Окно10)
    End Sub

    ''' <summary>Everything that the start does before the message loop.</summary>
    Public Sub Postroit()
        ' The flag is True only while the objects are built, registered and joined to their
        ' handlers. It is back to False before Postroit calls the two Created handlers directly
        ' with EventArgs.Empty, since Windows Forms raises no Created event of its own.
        RunProj.isINITIALIZATED = True
        ' Окно1 is built first because PostroitOkno1 ends by looking up its own fields by unique
        ' name.
        PostroitOkno1()
        PostroitPoleznyeObekty()
        ' Soedinit must come after both builds. AddHandler on a field or lookup that is still
        ' Nothing throws a NullReferenceException.
        Soedinit()
        RunProj.isINITIALIZATED = False
        Окно10Окно10_Created(Окно10Окно10, EventArgs.Empty)
        Окно10Кнопка10_Created(Окно10Кнопка10, EventArgs.Empty)
    End Sub

    ''' <summary>Creates an object, registers its unique name and puts it in its container.</summary>
    Private Function Dob(ByVal obj As Object, ByVal UniqName As String, ByVal konteiner As Object, ByVal tekst As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer) As Object
        ' The object is registered before anything else is done to it. Text, SetBounds and
        ' Controls.Add are then late bound on Object, so a container without Controls fails only
        ' at run time.
        RunProj.Obekty(UniqName) = obj
        ' The browser takes no text.
        If tekst <> "" Then obj.Text = tekst
        ' Bounds are in the container's client coordinates, not the form's.
        obj.SetBounds(x, y, w, h)
        ' Controls.Add appends, and the control with the lowest index is drawn on top. The order
        ' of the Dob calls for controls that overlap therefore decides which one is in front.
        konteiner.Controls.Add(obj)
        ' The result is returned as Object, and callers assign it to typed fields. That conversion
        ' happens at run time and fails with an InvalidCastException if the types differ.
        Return obj
    End Function

    ''' <summary>A caption beside a field; it has no unique name.</summary>
    Private Sub Podpis(ByVal konteiner As Control, ByVal tekst As String, ByVal x As Integer, ByVal y As Integer)
        ' Captions are plain Labels with no MyObj or Props and no entry in RunProj.Obekty, so
        ' nothing can reach them by name. AutoSize makes the width fit the text.
        konteiner.Controls.Add(New Label With {.Text = tekst, .AutoSize = True, .Left = x, .Top = y})
    End Sub

    ''' <summary>
    ''' Ob prefixes "Окно1." and converts the result to Control. It suits only registered controls,
    ''' not the runI or runM objects.
    ''' </summary>
    Private Function Ob(ByVal imya As String) As Control
        Return RunProj.GetObjFromUniqName("Окно1." & imya)
    End Function

    ''' <summary>
    ''' Builds the form from top to bottom: toolbar, address row, left column, overlapping view
    ''' area, Панель 1, status line, the objects that are not controls, and finally the number flags
    ''' and the hidden start state.
    ''' </summary>
    Private Sub PostroitOkno1()
        Окно10Окно10 = New runF With {.Text = "Расчёт стоимости изделий из полиуретана", .ClientSize = New Drawing.Size(1000, 680)}
        Окно10Окно10.Props.MainForm = "Да"
        ' The form is registered by hand because Dob would also try to add it to a container.
        RunProj.Obekty("Окно1.Окно1") = Окно10Окно10
        Dim okno As runF = Окно10Окно10

        ' A ToolStrip docks to the top by default. The address row starts at y=30 so that it sits
        ' below it.
        Dim instrumenty As New ToolStrip
        okno.Controls.Add(instrumenty)
        Окно10ИнструментНазад0 = New runTsb With {.Text = "Назад"}
        Окно10ИнструментВперед0 = New runTsb With {.Text = "Вперёд"}
        Окно10ИнструментОбновить0 = New runTsb With {.Text = "Обновить"}
        Окно10ИнструментДомой0 = New runTsb With {.Text = "Домой"}
        ' The four buttons are added in this order and so appear from left to right. They are
        ' ToolStrip items, not controls, so they bypass Dob and are registered by hand just below.
        For Each knopka As runTsb In {Окно10ИнструментНазад0, Окно10ИнструментВперед0, Окно10ИнструментОбновить0, Окно10ИнструментДомой0}
            instrumenty.Items.Add(knopka)
        Next
        ' The registered names drop the trailing "0" of the field names. For example, field
        ' Окно10ИнструментНазад0 is registered as "Окно1.ИнструментНазад".
        RunProj.Obekty("Окно1.ИнструментНазад") = Окно10ИнструментНазад0
        RunProj.Obekty("Окно1.ИнструментВперед") = Окно10ИнструментВперед0
        RunProj.Obekty("Окно1.ИнструментОбновить") = Окно10ИнструментОбновить0
        RunProj.Obekty("Окно1.ИнструментДомой") = Окно10ИнструментДомой0

        Окно10Текст10 = Dob(New runT, "Окно1.Текст1", okno, "http://example.com/", 10, 30, 640, 23)
        Окно10Кнопка10 = Dob(New runB, "Окно1.Кнопка1", okno, "Перейти", 655, 29, 90, 25)
        Окно10Кнопка20 = Dob(New runB, "Окно1.Кнопка2", okno, "Калькулятор", 750, 29, 110, 25)
        Окно10Кнопка30 = Dob(New runB, "Окно1.Кнопка3", okno, "Резерв", 865, 29, 125, 25)

        ' Left column: the materials, the volume and the mould, the description and the order.
        Окно10КнопкаАС0 = Dob(New runB, "Окно1.КнопкаАС", okno, "Пенополиуретан", 10, 65, 240, 40)
        Окно10Полимер0 = Dob(New runB, "Окно1.Полимер", okno, "Полиуретан", 10, 110, 240, 40)
        Окно10КнопкаПЛ0 = Dob(New runB, "Окно1.КнопкаПЛ", okno, "Полиуретан+Спецокраска", 10, 155, 240, 40)
        Podpis(okno, "Объём, см3:", 10, 205)
        Окно10Обьем0 = Dob(New runT, "Окно1.Обьем", okno, "", 100, 202, 150, 23)
        ' This label is kept in no field, so it can be reached only through its unique name. The
        ' same holds for every Dob call whose result is not assigned.
        Dob(New runLb, "Окно1.Надписьм31", okno, "", 100, 228, 150, 20)
        Окно10РасчетОбьем0 = Dob(New runB, "Окно1.РасчетОбьем", okno, "Расчёт объёма", 10, 250, 240, 28)
        Podpis(okno, "Форма:", 10, 288)
        Окно10Форма0 = Dob(New runT, "Окно1.Форма", okno, "", 100, 285, 150, 23)
        Окно10КнопкаРасчФорм0 = Dob(New runB, "Окно1.КнопкаРасчФорм", okno, "Расчёт формы", 10, 313, 240, 28)
        Окно10КнопкаОпысАС0 = Dob(New runB, "Окно1.КнопкаОпысАС", okno, "Описание", 10, 348, 240, 28)
        Окно10КнопкаОбразцы0 = Dob(New runB, "Окно1.КнопкаОбразцы", okno, "Образцы", 10, 348, 240, 28)
        Окно10Заказать0 = Dob(New runB, "Окно1.Заказать", okno, "Заказать", 10, 383, 240, 28)
        Окно10Рисунок10 = Dob(New runPb With {.BorderStyle = BorderStyle.FixedSingle}, "Окно1.Рисунок1", okno, "", 10, 418, 240, 140)

        ' The view area: description, volume view, browser and picture take the same place; the
        ' first one added lies in front.
        Окно10Текстовый_документ10 = Dob(New runRT, "Окно1.Текстовый документ1", okno, "", 260, 65, 730, 410)
        Окно10Текстовый_документ10.Props.InternetLink = "Да"
        ' Панель 2 takes the same 730×410 area as the rich text, the browser and Рисунок2. It
        ' holds the four shape buttons and Панели 3–5.
        Dim panel2 As runPn = Dob(New runPn, "Окно1.Панель 2", okno, "", 260, 65, 730, 410)
        Окно10КнопкаКуб0 = Dob(New runB, "Окно1.КнопкаКуб", panel2, "Брус", 10, 10, 120, 28)
        Окно10КнопкаШар0 = Dob(New runB, "Окно1.КнопкаШар", panel2, "Шар", 140, 10, 120, 28)
        Окно10КнопкаКонус0 = Dob(New runB, "Окно1.КнопкаКонус", panel2, "Конус", 270, 10, 120, 28)
        Окно10КнопкаЦил0 = Dob(New runB, "Окно1.КнопкаЦил", panel2, "Цилиндр", 400, 10, 120, 28)
        ' Positions nest. Панель 2 is at (260,65) on the form and Панель 3 is at (10,50) inside
        ' it, so ВысотаК at (100,10) lands at (370,125) in the form's client area.
        Dim panel3 As runPn = Dob(New runPn, "Окно1.Панель 3", panel2, "", 10, 50, 700, 200)
        ' Each caption is 3 px lower than its field so that the text lines up with the text inside
        ' the box.
        Podpis(panel3, "Высота, см:", 10, 13)
        Окно10ВысотаК0 = Dob(New runT, "Окно1.ВысотаК", panel3, "", 100, 10, 80, 23)
        Podpis(panel3, "Длина, см:", 200, 13)
        Окно10ДлинаК0 = Dob(New runT, "Окно1.ДлинаК", panel3, "", 290, 10, 80, 23)
        Podpis(panel3, "Ширина, см:", 390, 13)
        Окно10ШиринаК0 = Dob(New runT, "Окно1.ШиринаК", panel3, "", 480, 10, 80, 23)
        Окно10КнопкаОбКРасч0 = Dob(New runB, "Окно1.КнопкаОбКРасч", panel3, "Объём бруса", 10, 45, 170, 28)
        Dob(New runLb, "Окно1.НадписьОбК", panel3, "", 200, 50, 150, 20)
        ' Панели 3, 4 and 5 share the same place inside Панель 2. Which one the user sees depends
        ' only on their Visible settings.
        Dim panel4 As runPn = Dob(New runPn, "Окно1.Панель 4", panel2, "", 10, 50, 700, 200)
        Podpis(panel4, "Диаметр, см:", 10, 13)
        Окно10ТекстДшара0 = Dob(New runT, "Окно1.ТекстДшара", panel4, "", 100, 10, 80, 23)
        Окно10КнопкаОбШар0 = Dob(New runB, "Окно1.КнопкаОбШар", panel4, "Объём шара", 10, 45, 170, 28)
        Окно10КнопкаШарРазд0 = Dob(New runB, "Окно1.КнопкаШарРазд", panel4, "Объём (разд.)", 190, 45, 170, 28)
        Dob(New runLb, "Окно1.НадписьОбШар", panel4, "", 380, 50, 150, 20)
        ' Панель 5 holds the cone and the cylinder inputs. The two volume buttons also share one
        ' spot at (10,70).
        Dim panel5 As runPn = Dob(New runPn, "Окно1.Панель 5", panel2, "", 10, 50, 700, 200)
        Dob(New runLb, "Окно1.Надпись5", panel5, "", 10, 10, 200, 20)
        Podpis(panel5, "Диаметр, см:", 10, 38)
        Окно10ТекстДК0 = Dob(New runT, "Окно1.ТекстДК", panel5, "", 100, 35, 80, 23)
        Podpis(panel5, "Высота, см:", 200, 38)
        Окно10ТекстВК0 = Dob(New runT, "Окно1.ТекстВК", panel5, "", 290, 35, 80, 23)
        Окно10КнопкаОбКон0 = Dob(New runB, "Окно1.КнопкаОбКон", panel5, "Объём конуса", 10, 70, 170, 28)
        Окно10КнопкаОбЦилиндр0 = Dob(New runB, "Окно1.КнопкаОбЦилиндр", panel5, "Объём цилиндра", 10, 70, 170, 28)
        ' This result label sits to the right of the shared volume buttons in Панель 5.
        Dob(New runLb, "Окно1.НадписьОбКон", panel5, "", 200, 75, 150, 20)

        Окно10Браузер10 = Dob(New runW, "Окно1.Браузер1", okno, "", 260, 65, 730, 410)
        Окно10Рисунок20 = Dob(New runPb With {.BorderStyle = BorderStyle.FixedSingle}, "Окно1.Рисунок2", okno, "", 260, 65, 730, 410)

        ' Панель 1: the chosen material's price, markup and run, the cost and the pages.
        Dim panel1 As runPn = Dob(New runPn, "Окно1.Панель 1", okno, "", 260, 480, 730, 170)
        ' Антистрес sits at the top of Панель 1, above the price, markup and run fields.
        Dob(New runLb, "Окно1.Антистрес", panel1, "", 5, 5, 300, 20)
        Podpis(panel1, "Цена за кг:", 5, 33)
        ' The price and markup fields have no field variable. Soedinit and the OnlyNumbers loop
        ' reach them through their names.
        Dob(New runT, "Окно1.ТекстСТКГ", panel1, "", 95, 30, 90, 23)
        Podpis(panel1, "Наценка, %:", 195, 33)
        Dob(New runT, "Окно1.Текст2Наценка", panel1, "", 285, 30, 60, 23)
        Podpis(panel1, "Тираж, шт:", 355, 33)
        Окно10Тираж0 = Dob(New runT, "Окно1.Тираж", panel1, "1", 440, 30, 80, 23)
        Окно10РасчетАС0 = Dob(New runB, "Окно1.РасчетАС", panel1, "Рассчитать", 530, 29, 190, 25)
        Окно10КнопкаСохрАС0 = Dob(New runB, "Окно1.КнопкаСохрАС", panel1, "Сохранить для пенополиуретана", 5, 60, 235, 25)
        Окно10КнопкаПсохранить0 = Dob(New runB, "Окно1.КнопкаПсохранить", panel1, "Сохранить для полиуретана", 245, 60, 235, 25)
        Окно10КнопкаПЛсох0 = Dob(New runB, "Окно1.КнопкаПЛсох", panel1, "Сохранить для ПУ+спецокраски", 485, 60, 235, 25)
        Окно10Надпись150 = Dob(New runLb, "Окно1.Надпись15", panel1, "Себестоимость 1 шт.:", 5, 95, 140, 20)
        Окно10Надпись110 = Dob(New runLb, "Окно1.Надпись11", panel1, "", 145, 95, 90, 20)
        Окно10Надпись160 = Dob(New runLb, "Окно1.Надпись16", panel1, "Цена 1 шт.:", 245, 95, 90, 20)
        Окно10Надпись130 = Dob(New runLb, "Окно1.Надпись13", panel1, "", 335, 95, 90, 20)
        Окно10Надпись170 = Dob(New runLb, "Окно1.Надпись17", panel1, "Цена тиража:", 435, 95, 100, 20)
        Окно10Надпись140 = Dob(New runLb, "Окно1.Надпись14", panel1, "", 535, 95, 150, 20)
        ' The four fields to the right of this caption start with an address each and get their
        ' own KeyPress handlers in Soedinit.
        Podpis(panel1, "Страницы и заказ:", 5, 133)
        Dob(New runT, "Окно1.ТекстАСсылка", panel1, "http://example.com/penopoliuretan", 130, 130, 145, 23)
        Dob(New runT, "Окно1.ТекстПолимер", panel1, "http://example.com/poliuretan", 280, 130, 145, 23)
        Dob(New runT, "Окно1.Пластик", panel1, "http://example.com/spetsokraska", 430, 130, 145, 23)
        Dob(New runT, "Окно1.Контакт", panel1, "http://example.com/zakaz", 580, 130, 145, 23)

        ' The status line runs across the bottom: y=655 in a client area 680 high, 980 wide.
        Dob(New runLb, "Окно1.Надпись2", okno, "", 10, 655, 980, 20)

        Окно10Интернет10 = New runI
        ' The connection check is not a control, so it is registered directly, without bounds or a
        ' container.
        RunProj.Obekty("Окно1.Интернет1") = Окно10Интернет10
        Окно10ПамятьСТТираж0 = New runM
        RunProj.Obekty("Окно1.ПамятьСТТираж") = Окно10ПамятьСТТираж0
        Окно10ПамятьМ30 = New runM
        RunProj.Obekty("Окно1.ПамятьМ3") = Окно10ПамятьМ30
        ' Seven more memories, reachable only by name. Each starts with an empty Value from
        ' MemProps.
        For Each imya In {"ПамятьАСКГ", "ПамятьПЛкг", "ПамятьПкг", "ПамятьАСнац", "ПамятьПЛнац", "ПамятьПнац", "ПамятьСм3"}
            RunProj.Obekty("Окно1." & imya) = New runM
        Next

        ' OnlyNumbers is late bound on Props and exists only on TextProps. Every name in this list
        ' must therefore be a runT, or setting it throws at run time. Тираж keeps its preset text
        ' "1".
        For Each imya In {"Тираж", "Обьем", "Форма", "ТекстСТКГ", "Текст2Наценка", "ВысотаК", "ШиринаК", "ДлинаК", "ТекстДшара", "ТекстДК", "ТекстВК"}
            RunProj.GetObjFromUniqName("Окно1." & imya).Props.OnlyNumbers = "Да"
        Next
        ' Hiding these leaves the browser as the one visible view. The rich text, Панель 2 and
        ' Рисунок2 are hidden, and Панели 3–5 are hidden inside Панель 2. Hiding КнопкаОбразцы
        ' leaves Описание, which has the same bounds, in sight.
        For Each imya In {"Панель 1", "Панель 2", "Панель 3", "Панель 4", "Панель 5", "Текстовый документ1", "Рисунок2", "КнопкаОбразцы"}
            Ob(imya).Visible = False
        Next
    End Sub

    ''' <summary>
    ''' A helper object gets the "_Полезные объекты." prefix and no container, bounds or text.
    ''' </summary>
    Private Function DobPoleznyi(ByVal imya As String) As PoleznieObj
        Dim obj As New PoleznieObj
        RunProj.Obekty("_Полезные объекты." & imya) = obj
        Return obj
    End Function

    Private Sub PostroitPoleznyeObekty()
        ' This form is created and registered but never passed to Application.Run or shown here.
        _Полезные_объекты0_Полезные_объекты0 = New runF With {.Text = "_Полезные объекты"}
        RunProj.Obekty("_Полезные объекты._Полезные объекты") = _Полезные_объекты0_Полезные_объекты0
        ' The ten helpers below are separate instances with identical PoleznieProps, so only their
        ' registered names tell them apart.
        _Полезные_объекты0_Экран0 = DobPoleznyi("_Экран")
        _Полезные_объекты0_Файлы_и_папки0 = DobPoleznyi("_Файлы и папки")
        _Полезные_объекты0_Прерывания0 = DobPoleznyi("_Прерывания")
        _Полезные_объекты0_Система0 = DobPoleznyi("_Система")
        _Полезные_объекты0_Реестр0 = DobPoleznyi("_Реестр")
        _Полезные_объекты0_Вызвать_событие0 = DobPoleznyi("_Вызвать событие")
        _Полезные_объекты0_Текст0 = DobPoleznyi("_Текст")
        _Полезные_объекты0_Показать_сообщение0 = DobPoleznyi("_Показать сообщение")
        _Полезные_объекты0_Дата0 = DobPoleznyi("_Дата")
        _Полезные_объекты0_Расширенные_возможности0 = DobPoleznyi("_Расширенные возможности")
    End Sub

    ''' <summary>Joins the handlers that have no Handles clause to their events.</summary>
    Private Sub Soedinit()
        ' The FormClosing handler runs before the form closes. Disposed runs after it is gone.
        AddHandler Окно10Окно10.FormClosing, AddressOf Окно10Окно10_FormClosingNado
        AddHandler Окно10Окно10.Disposed, AddressOf Окно10Окно10_DisposedEnd
        ' Both handlers are on the same event. A multicast event calls its handlers in the order
        ' they were added, so the "Nado" one runs first.
        AddHandler Окно10Браузер10.StatusTextChanged, AddressOf Окно10Браузер10_StatusTextChangedNado
        AddHandler Окно10Браузер10.StatusTextChanged, AddressOf Окно10Браузер10_Statustextchanged
        AddHandler Окно10Браузер10.NewWindow, AddressOf Окно10Браузер10_NewWindowNado
        AddHandler Окно10Браузер10.CanGoBackChanged, AddressOf Окно10Браузер10_Cangobackchanged
        AddHandler Окно10Браузер10.CanGoForwardChanged, AddressOf Окно10Браузер10_Cangoforwardchanged

        ' For one key, KeyDown is raised before KeyPress, so this handler sees a key before
        ' Окно10Текст10_KeyPressNado does.
        AddHandler Окно10Текст10.KeyDown, AddressOf Окно10Текст10_Keydown
        AddHandler Окно10Текст10.TextChanged, AddressOf Окно10Текст10_Textchanged
        AddHandler Окно10Обьем0.TextChanged, AddressOf Окно10Обьем0_Textchanged

        ' These KeyPress handlers cover the eleven number fields marked above and the four address
        ' fields.
        AddHandler Окно10Текст10.KeyPress, AddressOf Окно10Текст10_KeyPressNado
        AddHandler Окно10Тираж0.KeyPress, AddressOf Окно10Тираж0_KeyPressNado
        AddHandler Окно10Обьем0.KeyPress, AddressOf Окно10Обьем0_KeyPressNado
        AddHandler Окно10Форма0.KeyPress, AddressOf Окно10Форма0_KeyPressNado
        ' These fields have no field variables, so Ob looks them up. Their names must already be
        ' registered, which PostroitOkno1 has done.
        AddHandler Ob("ТекстСТКГ").KeyPress, AddressOf Окно10ТекстСТКГ0_KeyPressNado
        AddHandler Ob("Текст2Наценка").KeyPress, AddressOf Окно10Текст2Наценка0_KeyPressNado
        AddHandler Окно10ВысотаК0.KeyPress, AddressOf Окно10ВысотаК0_KeyPressNado
        AddHandler Окно10ШиринаК0.KeyPress, AddressOf Окно10ШиринаК0_KeyPressNado
        AddHandler Окно10ДлинаК0.KeyPress, AddressOf Окно10ДлинаК0_KeyPressNado
        AddHandler Окно10ТекстДшара0.KeyPress, AddressOf Окно10ТекстДшара0_KeyPressNado
        AddHandler Окно10ТекстДК0.KeyPress, AddressOf Окно10ТекстДК0_KeyPressNado
        AddHandler Окно10ТекстВК0.KeyPress, AddressOf Окно10ТекстВК0_KeyPressNado
        AddHandler Ob("ТекстАСсылка").KeyPress, AddressOf Окно10ТекстАСсылка0_KeyPressNado
        AddHandler Ob("ТекстПолимер").KeyPress, AddressOf Окно10ТекстПолимер0_KeyPressNado
        AddHandler Ob("Пластик").KeyPress, AddressOf Окно10Пластик0_KeyPressNado
        AddHandler Ob("Контакт").KeyPress, AddressOf Окно10Контакт0_KeyPressNado

        ' Each Click handler is joined once here. Joining one again would make it run twice per
        ' click.
        AddHandler Окно10Кнопка10.Click, AddressOf Окно10Кнопка10_Click
        AddHandler Окно10ИнструментНазад0.Click, AddressOf Окно10ИнструментНазад0_Click
        AddHandler Окно10ИнструментВперед0.Click, AddressOf Окно10ИнструментВперед0_Click
        AddHandler Окно10ИнструментОбновить0.Click, AddressOf Окно10ИнструментОбновить0_Click
        AddHandler Окно10ИнструментДомой0.Click, AddressOf Окно10ИнструментДомой0_Click
        ' The number fields also get Click handlers, not only the buttons.
        AddHandler Окно10Тираж0.Click, AddressOf Окно10Тираж0_Click
        AddHandler Окно10Обьем0.Click, AddressOf Окно10Обьем0_Click
        AddHandler Окно10Форма0.Click, AddressOf Окно10Форма0_Click
        AddHandler Окно10РасчетОбьем0.Click, AddressOf Окно10РасчетОбьем0_Click
        AddHandler Окно10КнопкаАС0.Click, AddressOf Окно10КнопкаАС0_Click
        AddHandler Окно10КнопкаСохрАС0.Click, AddressOf Окно10КнопкаСохрАС0_Click
        AddHandler Окно10Полимер0.Click, AddressOf Окно10Полимер0_Click
        AddHandler Окно10КнопкаПсохранить0.Click, AddressOf Окно10КнопкаПсохранить0_Click
        AddHandler Окно10РасчетАС0.Click, AddressOf Окно10РасчетАС0_Click
        AddHandler Окно10КнопкаПЛ0.Click, AddressOf Окно10КнопкаПЛ0_Click
        AddHandler Окно10КнопкаПЛсох0.Click, AddressOf Окно10КнопкаПЛсох0_Click
        AddHandler Окно10КнопкаКуб0.Click, AddressOf Окно10КнопкаКуб0_Click
        AddHandler Окно10КнопкаШар0.Click, AddressOf Окно10КнопкаШар0_Click
        AddHandler Окно10КнопкаКонус0.Click, AddressOf Окно10КнопкаКонус0_Click
        AddHandler Окно10ВысотаК0.Click, AddressOf Окно10ВысотаК0_Click
        AddHandler Окно10ШиринаК0.Click, AddressOf Окно10ШиринаК0_Click
        AddHandler Окно10ДлинаК0.Click, AddressOf Окно10ДлинаК0_Click
        AddHandler Окно10КнопкаОбКРасч0.Click, AddressOf Окно10КнопкаОбКРасч0_Click
        AddHandler Окно10ТекстДшара0.Click, AddressOf Окно10ТекстДшара0_Click
        AddHandler Окно10КнопкаОбШар0.Click, AddressOf Окно10КнопкаОбШар0_Click
        AddHandler Окно10КнопкаШарРазд0.Click, AddressOf Окно10КнопкаШарРазд0_Click
        AddHandler Окно10ТекстДК0.Click, AddressOf Окно10ТекстДК0_Click
        AddHandler Окно10ТекстВК0.Click, AddressOf Окно10ТекстВК0_Click
        AddHandler Окно10КнопкаОбКон0.Click, AddressOf Окно10КнопкаОбКон0_Click
        ' Заказать is the last handler joined. Buttons that are not listed in this method, such as
        ' Кнопка2 and Кнопка3, get no Click handler from it.
        AddHandler Окно10Заказать0.Click, AddressOf Окно10Заказать0_Click
    End Sub
End Module
