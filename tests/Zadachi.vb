' The jobs, each through the start's own objects: the forms are built as Sub Main builds them,
' then clicked and typed in as a user would, without the message loop.
Public Class Zadachi
    Implements IDisposable

    ''' <summary>
    ''' This is the folder beside the test binary that holds the saved settings "1" to "4" and the
    ''' description files such as "АС", "Л", "П" and "Ф".
    ''' </summary>
    Private ReadOnly papka As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Рисунки")
    Private ReadOnly iskhodnye As New Dictionary(Of String, String)

    Public Sub New()
        ' xUnit makes a new instance for each test and disposes it afterwards, so each test
        ' snapshots files "1" to "4" before it runs.
        For Each imya In {"1", "2", "3", "4"}
            iskhodnye(imya) = Fail(imya)
        Next
    End Sub

    ' What a test saves does not reach the next one.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each para In iskhodnye
            ' Only the four files read in the constructor are written back, each with exactly the
            ' text it had before the test.
            File.WriteAllText(Path.Combine(papka, para.Key), para.Value)
        Next
    End Sub

    Private Function Fail(ByVal imya As String) As String
        ' ReadAllText throws when the file is absent, so every test that uses a file needs it in
        ' the folder.
        Return File.ReadAllText(Path.Combine(papka, imya))
    End Function

    Private Sub Zapustit()
        ' The Save test calls this twice and expects the second start to read back what the first
        ' one saved.
        Postroit()
        Окно10Окно10.Show()
    End Sub

    Private Function Ob(ByVal imya As String) As Object
        ' Every object is looked up under "Окно1." plus its name, and indexing the dictionary
        ' throws for a name that was never registered.
        Return RunProj.GetObjFromUniqName("Окно1." & imya)
    End Function

    ' Raises the object's event as the user's click or key does.
    Private Sub Sobytie(ByVal obj As Object, ByVal metod As String, ByVal e As EventArgs)
        ' NonPublic is needed because the control's On methods are protected, and invoking one
        ' runs the attached handlers without a message loop; a method name that does not exist
        ' makes GetMethod return Nothing and Invoke fail.
        obj.GetType().GetMethod(metod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(obj, {e})
    End Sub

    Private Sub Klik(ByVal imya As String)
        Sobytie(Ob(imya), "OnClick", EventArgs.Empty)
    End Sub

    ' Puts a program of that name first on PATH; it writes its arguments to the file returned.
    Private Function Zaglushka(ByVal imya As String) As String
        ' A fresh random folder per call keeps one stub's report apart from another's.
        Dim papkaZaglushki As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(papkaZaglushki)
        Dim otchet As String = Path.Combine(papkaZaglushki, "otchet")
        ' The script appends its arguments as one line on each run, so a run with no arguments
        ' writes a lone line feed.
        File.WriteAllText(Path.Combine(papkaZaglushki, imya), "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & otchet & """" & vbLf)
        ' The script must be made executable before the program can launch it, which assumes a
        ' Unix-like system with chmod.
        Process.Start("chmod", "+x " & Path.Combine(papkaZaglushki, imya)).WaitForExit()
        ' Putting the folder first means this stub is found before any real program of that name,
        ' and the change lasts for the rest of the process.
        Environment.SetEnvironmentVariable("PATH", papkaZaglushki & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return otchet
    End Function

    Private Function Dozhdatsya(ByVal otchet As String) As String
        ' The report is polled up to 50 times at 100 ms, about five seconds in all.
        For i = 1 To 50
            If File.Exists(otchet) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The extra half second lets any further run of the stub append its line before the text
        ' is compared.
        Threading.Thread.Sleep(500)
        ' An empty result means the stub never ran, which fails any equality the tests make.
        Return If(File.Exists(otchet), File.ReadAllText(otchet), "")
    End Function

    <Fact>
    Public Sub Start_ChecksConnectionLoadsMemoryAndOpensTheAddress()
        Zapustit()
        ' The expected visibility is taken from whatever the connection check reports, so the test
        ' holds with or without a network.
        Dim svyaz As Boolean = DaOrNet(Ob("Интернет1").Props.Checkconnect)
        Assert.Equal(svyaz, Ob("Браузер1").Visible)
        Assert.Equal(Not svyaz, Ob("Рисунок2").Visible)
        ' File "4" supplies the markup for all three materials, while "1" to "3" each hold one
        ' material's price.
        Assert.Equal(Fail("1"), Ob("ПамятьАСКГ").Props.Value)
        Assert.Equal(Fail("2"), Ob("ПамятьПЛкг").Props.Value)
        Assert.Equal(Fail("3"), Ob("ПамятьПкг").Props.Value)
        For Each imya In {"ПамятьАСнац", "ПамятьПЛнац", "ПамятьПнац"}
            Assert.Equal(Fail("4"), Ob(imya).Props.Value)
        Next
        Assert.Equal(Ob("Текст1").Text, Ob("Браузер1").Props.Url)
    End Sub

    <Fact>
    Public Sub Address_TypingEnterAndKnopka1SendTheTextToTheBrowser()
        Zapustit()
        Ob("Текст1").Text = "http://example.com/a"
        Assert.Equal("http://example.com/a", Ob("Браузер1").Props.Url)
        ' Resetting the address to about:blank lets the next assertion tell whether a key sent the
        ' text again.
        Ob("Браузер1").Props.Url = "about:blank"
        ' A letter key must leave the address alone; only Enter sends the text.
        Sobytie(Ob("Текст1"), "OnKeyDown", New KeyEventArgs(Keys.A))
        Assert.Equal("about:blank", Ob("Браузер1").Props.Url)
        Sobytie(Ob("Текст1"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("http://example.com/a", Ob("Браузер1").Props.Url)
        Ob("Браузер1").Props.Url = "about:blank"
        Klik("Кнопка1")
        Assert.Equal("http://example.com/a", Ob("Браузер1").Props.Url)
    End Sub

    <Fact>
    Public Sub NewWindow_IsCancelledAndLastLinkOpensInTheBrowser()
        Zapustit()
        Ob("Браузер1").lastLink = "http://example.com/b"
        Dim e As New CancelEventArgs
        ' WebBrowser_NewWindowNado cancels the new window and puts lastLink into Url.
        Sobytie(Ob("Браузер1"), "OnNewWindow", e)
        Assert.True(e.Cancel)
        Assert.Equal("http://example.com/b", Ob("Браузер1").Props.Url)
    End Sub

    ''' <summary>
    ''' Each row gives a material button, the name it writes, its price and markup memories, the
    ''' field holding its page, and its description file.
    ''' </summary>
    <Theory>
    <InlineData("КнопкаАС", "Пенополиуретан", "ПамятьАСКГ", "ПамятьАСнац", "ТекстАСсылка", "АС")>
    <InlineData("Полимер", "Полиуретан", "ПамятьПкг", "ПамятьПнац", "ТекстПолимер", "Л")>
    <InlineData("КнопкаПЛ", "Полиуретан+Спецокраска", "ПамятьПЛкг", "ПамятьПЛнац", "Пластик", "П")>
    Public Sub Material_FillsPriceMarkupPageAndDescription(ByVal knopka As String, ByVal imya As String, ByVal cenaKg As String, ByVal nacenka As String, ByVal stranica As String, ByVal opisanie As String)
        Zapustit()
        ' With a volume of 1000 the piece cost equals the price per kg, so Надпись11 can be
        ' compared with the price memory.
        Ob("Обьем").Text = "1000"
        Klik(knopka)
        Assert.Equal(imya, Ob("Антистрес").Text)
        Assert.Equal(Ob(cenaKg).Props.Value, Ob("ТекстСТКГ").Text)
        Assert.Equal(Ob(nacenka).Props.Value, Ob("Текст2Наценка").Text)
        Assert.True(Ob("Панель 1").Visible)
        Assert.Equal(Ob(stranica).Text, Ob("Текст1").Text)
        For Each k In {"КнопкаАС", "КнопкаПЛ", "Полимер"}
            ' Every material button resets all three buttons to a height of 23.
            Assert.Equal(23, Ob(k).Height)
        Next
        Assert.Equal(Ob(cenaKg).Props.Value, Ob("Надпись11").Text)
        Assert.Equal(Fail(opisanie), Ob("Текстовый документ1").Text)
    End Sub

    <Theory>
    <InlineData("КнопкаСохрАС", "ПамятьАСКГ", "ПамятьАСнац", "1")>
    <InlineData("КнопкаПсохранить", "ПамятьПкг", "ПамятьПнац", "3")>
    <InlineData("КнопкаПЛсох", "ПамятьПЛкг", "ПамятьПЛнац", "2")>
    Public Sub Save_KeepsPriceAndMarkupForTheNextStart(ByVal knopka As String, ByVal cenaKg As String, ByVal nacenka As String, ByVal fail As String)
        Zapustit()
        Ob("ТекстСТКГ").Text = "555"
        Ob("Текст2Наценка").Text = "15"
        Klik(knopka)
        Assert.Equal("555", Ob(cenaKg).Props.Value)
        Assert.Equal("15", Ob(nacenka).Props.Value)
        Zapustit()
        Assert.Equal("555", Ob(cenaKg).Props.Value)
        Assert.Equal("15", Ob(nacenka).Props.Value)
        ' Trimming U+FEFF drops a byte order mark that may begin the saved file, leaving only the
        ' price.
        Assert.Equal("555", Me.Fail(fail).Trim(ChrW(&HFEFF)))
    End Sub

    <Fact>
    Public Sub Cost_PieceCostPriceAndRunPrice()
        Zapustit()
        Ob("ТекстСТКГ").Text = "350"
        Ob("Текст2Наценка").Text = "20"
        ' Saving first puts 350 and 20 into the АС memories, which КнопкаАС then loads into the
        ' fields.
        Klik("КнопкаСохрАС")
        Ob("Обьем").Text = "100"
        Ob("Тираж").Text = "10"
        Klik("КнопкаАС")
        ' Piece cost is 350 × 100 / 1000 = 35, the price with 20% markup is 35 × 1.2 = 42, and ten
        ' pieces cost 420.
        Assert.Equal("35", Ob("Надпись11").Text)
        Assert.Equal("42", Ob("Надпись13").Text)
        Assert.Equal("420", Ob("Надпись14").Text)
        Ob("Тираж").Text = "20"
        ' РасчетАС recomputes the run only: 42 × 20 = 840, also kept in ПамятьСТТираж.
        Klik("РасчетАС")
        Assert.Equal("840", Ob("Надпись14").Text)
        Assert.Equal("840", Ob("ПамятьСТТираж").Props.Value)
    End Sub

    <Fact>
    Public Sub VolumeView_ShowsPanel2InsteadOfBrowserPictureAndDescription()
        Zapustit()
        Klik("РасчетОбьем")
        Assert.True(Ob("Панель 2").Visible)
        Assert.False(Ob("Браузер1").Visible)
        Assert.False(Ob("Рисунок2").Visible)
        Assert.False(Ob("Текстовый документ1").Visible)
    End Sub

    <Fact>
    Public Sub Shapes_ShowOnePanelAndTheirOwnVolumeButton()
        Zapustit()
        Klik("РасчетОбьем")
        ' The cube, sphere and cone buttons each show one of panels 3, 4 and 5, and the cylinder
        ' shares panel 5 with the cone.
        Klik("КнопкаКуб")
        Assert.Equal({True, False, False}, {Ob("Панель 3").Visible, Ob("Панель 4").Visible, Ob("Панель 5").Visible})
        Klik("КнопкаШар")
        Assert.Equal({False, True, False}, {Ob("Панель 3").Visible, Ob("Панель 4").Visible, Ob("Панель 5").Visible})
        Klik("КнопкаКонус")
        Assert.Equal({False, False, True}, {Ob("Панель 3").Visible, Ob("Панель 4").Visible, Ob("Панель 5").Visible})
        Assert.Equal("Конус", Ob("Надпись5").Text)
        Assert.True(Ob("КнопкаОбКон").Visible)
        Assert.False(Ob("КнопкаОбЦилиндр").Visible)
        Klik("КнопкаЦил")
        Assert.Equal({False, False, True}, {Ob("Панель 3").Visible, Ob("Панель 4").Visible, Ob("Панель 5").Visible})
        Assert.Equal("Цилиндр", Ob("Надпись5").Text)
        Assert.True(Ob("КнопкаОбЦилиндр").Visible)
        Assert.False(Ob("КнопкаОбКон").Visible)
    End Sub

    <Fact>
    Public Sub Volumes_WriteTheirLabelAndObem()
        Zapustit()
        Ob("ВысотаК").Text = "2"
        Ob("ДлинаК").Text = "3"
        Ob("ШиринаК").Text = "4"
        ' The box volume is 2 × 3 × 4 = 24, written to its label and to Обьем.
        Klik("КнопкаОбКРасч")
        Assert.Equal({"24", "24"}, {Ob("НадписьОбК").Text, Ob("Обьем").Text})
        Ob("ТекстДшара").Text = "7"
        ' A diameter of 7 gives π × 7³ / 6 ≈ 179.6, rounded to 180.
        Klik("КнопкаОбШар")
        Assert.Equal({"180", "180"}, {Ob("НадписьОбШар").Text, Ob("Обьем").Text})
        Ob("ТекстДшара").Text = "8"
        ' A diameter of 8 gives π × 8³ / 6 ≈ 268.1, rounded to 268.
        Klik("КнопкаШарРазд")
        Assert.Equal({"268", "268"}, {Ob("НадписьОбШар").Text, Ob("Обьем").Text})
        Ob("ТекстДК").Text = "10"
        Ob("ТекстВК").Text = "4"
        ' A diameter of 10 and height of 4 give a cone of π × 25 × 4 / 3 ≈ 104.7, rounded to 105,
        ' and a cylinder of π × 25 × 4 ≈ 314.2, rounded to 314.
        Klik("КнопкаОбКон")
        Assert.Equal({"105", "105"}, {Ob("НадписьОбКон").Text, Ob("Обьем").Text})
        Klik("КнопкаОбЦилиндр")
        Assert.Equal({"314", "314"}, {Ob("НадписьОбКон").Text, Ob("Обьем").Text})
    End Sub

    <Fact>
    Public Sub ObemChanged_MemoryAndLabelFollow()
        Zapustit()
        ' Only setting Обьем, with no click, must update both the memory and the label.
        Ob("Обьем").Text = "27"
        Assert.Equal("3", Ob("ПамятьСм3").Props.Value)
        Assert.Equal("3 см3", Ob("Надписьм31").Text)
    End Sub

    <Fact>
    Public Sub Mould_FromObemWithItsDescription()
        Zapustit()
        Ob("Обьем").Text = "100"
        Klik("КнопкаРасчФорм")
        Assert.Equal("70", Ob("Форма").Text)
        Assert.Equal(Fail("Ф"), Ob("Текстовый документ1").Text)
        Assert.True(Ob("Текстовый документ1").Visible)
    End Sub

    <Fact>
    Public Sub Order_SendsContactToTheBrowser()
        Zapustit()
        Klik("РасчетОбьем")
        Klik("Заказать")
        Assert.Equal(Ob("Контакт").Text, Ob("Текст1").Text)
        Assert.Equal(Ob("Контакт").Text, Ob("Браузер1").Props.Url)
        Assert.True(Ob("Браузер1").Visible)
        Assert.False(Ob("Панель 2").Visible)
    End Sub

    <Fact>
    Public Sub DescriptionAndSamples_SwitchDocumentAndBrowser()
        Zapustit()
        Klik("КнопкаОпысАС")
        Assert.Equal({True, False, True, False}, {Ob("Текстовый документ1").Visible, Ob("Браузер1").Visible, Ob("КнопкаОбразцы").Visible, Ob("КнопкаОпысАС").Visible})
        Klik("КнопкаОбразцы")
        Assert.Equal({False, True, False, True}, {Ob("Текстовый документ1").Visible, Ob("Браузер1").Visible, Ob("КнопкаОбразцы").Visible, Ob("КнопкаОпысАС").Visible})
    End Sub

    <Fact>
    Public Sub InputFields_ClickClears()
        Zapustit()
        ' Each field, once clicked, is emptied so a new value can be typed.
        For Each imya In {"Тираж", "Обьем", "Форма", "ВысотаК", "ШиринаК", "ДлинаК", "ТекстДшара", "ТекстДК", "ТекстВК"}
            Ob(imya).Text = "5"
            Klik(imya)
            Assert.Equal("", Ob(imya).Text)
        Next
    End Sub

    <Fact>
    Public Sub Keys_NumberFieldsDropLettersAddressFieldsTakeAnyText()
        Zapustit()
        For Each imya In {"Тираж", "Обьем", "Форма", "ТекстСТКГ", "Текст2Наценка", "ВысотаК", "ШиринаК", "ДлинаК", "ТекстДшара", "ТекстДК", "ТекстВК"}
            ' Digits, both separators and backspace, a control character, are kept; only the
            ' letter is dropped in these OnlyNumbers fields.
            For Each znak In {"7"c, ","c, "."c, ChrW(8)}
                Dim e As New KeyPressEventArgs(znak)
                Sobytie(Ob(imya), "OnKeyPress", e)
                Assert.False(e.Handled)
            Next
            Dim bukva As New KeyPressEventArgs("ж"c)
            Sobytie(Ob(imya), "OnKeyPress", bukva)
            Assert.True(bukva.Handled, imya)
        Next
        ' These address fields take letters, so their key is never dropped.
        For Each imya In {"Текст1", "ТекстАСсылка", "ТекстПолимер", "Пластик", "Контакт"}
            Dim bukva As New KeyPressEventArgs("w"c)
            Sobytie(Ob(imya), "OnKeyPress", bukva)
            Assert.False(bukva.Handled, imya)
        Next
    End Sub

    <Fact>
    Public Sub Calculator_Knopka2RunsCalc()
        ' The stub goes on PATH before the start, so the click launches it and it writes one empty
        ' argument line.
        Dim otchet As String = Zaglushka("calc")
        Zapustit()
        Klik("Кнопка2")
        Assert.Equal(vbLf, Dozhdatsya(otchet))
    End Sub

    <Fact>
    Public Sub Links_FollowedOnlyWhenInternetLinkIsDa()
        Dim otchet As String = Zaglushka("xdg-open")
        Zapustit()
        ' With InternetLink "Нет" the click must not open the link, so the report holds only the
        ' "Да" link's line.
        Ob("Текстовый документ1").Props.InternetLink = "Нет"
        Sobytie(Ob("Текстовый документ1"), "OnLinkClicked", New LinkClickedEventArgs("http://example.com/net"))
        Ob("Текстовый документ1").Props.InternetLink = "Да"
        Sobytie(Ob("Текстовый документ1"), "OnLinkClicked", New LinkClickedEventArgs("http://example.com/da"))
        Assert.Equal("http://example.com/da" & vbLf, Dozhdatsya(otchet))
    End Sub

    <Fact>
    Public Sub Closing_ForbidCloseRefusesOtherFormHidesMainFormEnds()
        Zapustit()
        Dim okno As runF = Окно10Окно10
        ' With ForbidClose "Да" the close is cancelled and the form stays undisposed.
        okno.Props.ForbidClose = "Да"
        okno.Close()
        Assert.False(okno.IsDisposed)
        Dim pomoshchnik As runF = _Полезные_объекты0_Полезные_объекты0
        pomoshchnik.Show()
        ' Closing a form other than the main one only hides it.
        pomoshchnik.Close()
        Assert.False(pomoshchnik.Visible)
        Assert.False(pomoshchnik.IsDisposed)
        okno.Props.ForbidClose = "Нет"
        okno.Close()
        Assert.True(RunProj.isCLOSING)
        Assert.True(okno.IsDisposed)
        ' RunProj is shared by all tests, so the closing flag is cleared for the ones that follow.
        RunProj.isCLOSING = False
    End Sub
End Class
