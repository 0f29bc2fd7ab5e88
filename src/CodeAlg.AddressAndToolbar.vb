' Event handlers for one window that holds a browser, an address text box with a button, toolbar
' buttons and several text fields, each reaching its objects by unique name through
' RunProj.GetObjFromUniqName. Every handler follows the same pattern: it returns at once while
' RunProj.isINITIALIZATED is True, otherwise it creates a PropertysSobyt for its sender and ends
' with Zavershit. Enter in the text box, any change to its text, and creation of the button all
' call the button's click handler, which copies the text into the browser Url. The back tool's
' Enabled state follows the browser's Cangoback value.
Partial Module CodeAlg
Public Sub Окно10Браузер10_Cangobackchanged(sender As Object, e As System.EventArgs)
    ' The guard comes before the PropertysSobyt is created, so this path needs no matching
    ' Zavershit call.
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Браузер10.MyObj, e, Nothing,"Назад можно изменилось")
        ' Both sides go through UCase, so case does not matter; a value matching neither string
        ' leaves Enabled unchanged.
        If UCase(RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Cangoback) = UCase("Да") Then
            RunProj.GetObjFromUniqName("Окно1.ИнструментНазад").Props.Enabled = "Да"
        ElseIf UCase(RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Cangoback) = UCase("Нет") Then
            RunProj.GetObjFromUniqName("Окно1.ИнструментНазад").Props.Enabled = "Нет"
        End If
    events.Zavershit()
End Sub
Public Sub Окно10Текст10_Keydown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Текст10.MyObj, e, Nothing,"Нажатие вниз кнопки")
        ' The key name is read from the event's parameters under MyZnak & "НАЖАТАЯ КЛАВИША" and
        ' compared case-insensitively; other keys do nothing.
        If UCase(events.ParamyUp(MyZnak & "НАЖАТАЯ КЛАВИША")) = UCase("enter") Then
            ' Passing Nothing as e means the click handler's own PropertysSobyt receives no event
            ' arguments.
            Call Окно10Кнопка10_Click(Окно10Кнопка10, Nothing)
        End If
    events.Zavershit()
End Sub
Public Sub Окно10Текст10_Textchanged(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Текст10.MyObj, e, Nothing,"Изменение текста")
        ' Every text change sets the browser Url, so pressing Enter afterwards assigns the same
        ' Url again.
        Call Окно10Кнопка10_Click(Окно10Кнопка10, Nothing)
    events.Zavershit()
End Sub
Public Sub Окно10Кнопка10_Created(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Кнопка10.MyObj, e, Nothing,"Создание")
        ' On creation, the current text box contents become the browser's first Url.
        Call Окно10Кнопка10_Click(Окно10Кнопка10, Nothing)
    events.Zavershit()
End Sub
Public Sub Окно10Кнопка10_Click(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Кнопка10.MyObj, e, Nothing,"Клик")
        ' The text is copied as it is, with no check, so an empty box assigns an empty Url.
        RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Url = RunProj.GetObjFromUniqName("Окно1.Текст1").Props.Text
    events.Zavershit()
End Sub
Public Sub Окно10ИнструментНазад0_Click(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10ИнструментНазад0.MyObj, e, Nothing,"Клик")
        RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Goback()
    events.Zavershit()
End Sub
Public Sub Окно10ИнструментВперед0_Click(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10ИнструментВперед0.MyObj, e, Nothing,"Клик")
        RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Goforward()
    events.Zavershit()
End Sub
Public Sub Окно10ИнструментОбновить0_Click(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10ИнструментОбновить0.MyObj, e, Nothing,"Клик")
        ' Refreshpage takes a mode string, and this call passes "полностью".
        RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Refreshpage("полностью")
    events.Zavershit()
End Sub
Public Sub Окно10ИнструментДомой0_Click(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10ИнструментДомой0.MyObj, e, Nothing,"Клик")
        RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Gohome()
    events.Zavershit()
End Sub
Public Sub Окно10Тираж0_Click(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Тираж0.MyObj, e, Nothing,"Клик")
        ' This clears the text of the object named "Окно1.Тираж", whatever its previous contents
        ' were.
        RunProj.GetObjFromUniqName("Окно1.Тираж").Props.Text = ""
    events.Zavershit()
End Sub
Public Sub Окно10Обьем0_Click(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Обьем0.MyObj, e, Nothing,"Клик")
        RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text = ""
    events.Zavershit()
End Sub
Public Sub Окно10Обьем0_Textchanged(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Обьем0.MyObj, e, Nothing,"Изменение текста")
        ' The cube root is taken from the text, not from the stored Value: a Text of "27" gives 27
        ' ^ (1/3), which is about 3, and Props.Round then rounds that result.
        RunProj.GetObjFromUniqName("Окно1.ПамятьСм3").Props.Value = Props.Round(ToDouble(RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text) ^ (1/3))
        ' The label is built from the Value just stored in "Окно1.ПамятьСм3" plus the " см3"
        ' suffix, so it shows the rounded figure.
        RunProj.GetObjFromUniqName("Окно1.Надписьм31").Props.Text = RunProj.GetObjFromUniqName("Окно1.ПамятьСм3").Props.Value & " см3"
    events.Zavershit()
End Sub
Public Sub Окно10Форма0_Click(sender As Object, e As System.EventArgs)
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim events As New PropertysSobyt(Окно10Форма0.MyObj, e, Nothing,"Клик")
        ' This follows the same pattern as the other clear-on-click handlers and empties the text
        ' of "Окно1.Форма".
        RunProj.GetObjFromUniqName("Окно1.Форма").Props.Text = ""
    events.Zavershit()
End Sub
End Module
