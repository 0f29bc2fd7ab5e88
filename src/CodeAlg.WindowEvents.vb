' Handles the events of two forms, a browser and many text boxes, with each handler reading or
' writing controls through their string-valued Props. The closing and disposal handlers share
' RunProj.isCLOSING: once any path sets it, later FormClosing calls let non-main forms close
' instead of hiding them. The key handlers hand their filtering to peremens.TextBoxAllow. The
' Created, Statustextchanged and Cangoforwardchanged handlers do nothing while
' RunProj.isINITIALIZATED is set. When they do run, each one's work sits between a PropertysSobyt
' constructor and its Zavershit call.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports Microsoft.Win32

Partial Module CodeAlg
#Region " Классы"
    ''' <summary>
    ''' The Окно10Окно10 handlers below carry no Handles clause, so WithEvents here does not wire
    ''' them by itself.
    ''' </summary>
    Public WithEvents Окно10Окно10 As runF
    Public WithEvents Окно10Браузер10 As runW
#End Region


    ''' <summary>
    ''' Sets isCLOSING before Application.Exit, so any FormClosing raised during the exit takes the
    ''' hide-and-close branch rather than cancelling.
    ''' </summary>
    Public Sub Окно10Окно10_DisposedEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        If peremens.DaOrNet(Окно10Окно10.Props.MainForm) Then
            RunProj.isCLOSING = True
            Application.Exit()
        End If
    End Sub

    Public Sub Окно10Окно10_FormClosingNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' ForbidClose is checked first, so such a form cancels every close, even after isCLOSING
        ' is set.
        If peremens.DaOrNet(Окно10Окно10.Props.ForbidClose) Then
            e.Cancel = True
        Else
            ' Only a form whose MainForm is "Да" (compared without case) ends the application on
            ' close. Other forms are hidden and stay alive unless RunProj.isCLOSING is already set.
            If UCase(Окно10Окно10.Props.MainForm) = UCase(peremens.trans("Да")) Or RunProj.isCLOSING Then
                Окно10Окно10.Hide()
                ' Mono's Application.Exit raises FormClosing again with no guard against re-entry,
                ' so the flag marks the shutdown as begun and Exit is called once.
                If Not RunProj.isCLOSING Then RunProj.isCLOSING = True : Application.Exit()
            Else
                ' A non-main form is hidden, not closed, so the same instance and its state remain
                ' for a later Show.
                e.Cancel = True
                Окно10Окно10.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' sender is typed Object, so StatusText and lastLink are resolved late, at run time. AndAlso
    ''' skips the URI check for empty text. Text that is not a well-formed relative or absolute URI
    ''' leaves lastLink holding the previous link.
    ''' </summary>
    Public Sub Окно10Браузер10_StatusTextChangedNado(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.StatusText <> "" AndAlso
            Uri.IsWellFormedUriString(sender.StatusText, UriKind.RelativeOrAbsolute) Then
            sender.lastLink = sender.StatusText
        End If
    End Sub

    ''' <summary>
    ''' Whether the new window is cancelled is whatever WebBrowser_NewWindowNado sets on e.
    ''' </summary>
    Public Sub Окно10Браузер10_NewWindowNado(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        WebBrowser_NewWindowNado(sender, e)
    End Sub

    ''' <summary>
    ''' Each of these sixteen key handlers makes the same call. When TextBoxAllow returns True,
    ''' Handled is True and Windows Forms discards the typed character. When it returns False, the
    ''' character reaches the box.
    ''' </summary>
    Public Sub Окно10Текст10_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10Тираж0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10Обьем0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10Форма0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ТекстСТКГ0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10Текст2Наценка0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ВысотаК0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ШиринаК0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ДлинаК0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ТекстДшара0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ТекстДК0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ТекстВК0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ТекстАСсылка0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10ТекстПолимер0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10Пластик0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub
    Public Sub Окно10Контакт0_KeyPressNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = peremens.TextBoxAllow(sender, e)
    End Sub


    ''' <summary>
    ''' The clicked link text is opened only when InternetLink passes DaOrNet; otherwise the click
    ''' is ignored.
    ''' </summary>
    Public Sub Окно10Текстовый_документ10_LinkClickedNado(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Окно10Текстовый_документ10.LinkClicked
        If peremens.DaOrNet(Окно10Текстовый_документ10.Props.InternetLink) Then
            Окно10Текстовый_документ10.Props.GoInternetLink(e.LinkText)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as Окно10Окно10_DisposedEnd: disposing a form marked as main flags shutdown and
    ''' exits the application.
    ''' </summary>
    Public Sub _Полезные_объекты0_Полезные_объекты0_DisposedEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Полезные_объекты0_Полезные_объекты0.Disposed
        If peremens.DaOrNet(_Полезные_объекты0_Полезные_объекты0.Props.MainForm) Then
            RunProj.isCLOSING = True
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Same three-way rule as Окно10Окно10_FormClosingNado. ForbidClose cancels. A main form, or
    ''' any form once shutdown has begun, hides and closes. Any other form is hidden and its close
    ''' cancelled.
    ''' </summary>
    Public Sub _Полезные_объекты0_Полезные_объекты0_FormClosingNado(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles _Полезные_объекты0_Полезные_объекты0.FormClosing
        If peremens.DaOrNet(_Полезные_объекты0_Полезные_объекты0.Props.ForbidClose) Then
            e.Cancel = True
        Else
            If UCase(_Полезные_объекты0_Полезные_объекты0.Props.MainForm) = UCase(peremens.trans("Да")) Or RunProj.isCLOSING Then
                _Полезные_объекты0_Полезные_объекты0.Hide()
                ' Mono's Application.Exit raises FormClosing again with no guard against re-entry,
                ' so the flag marks the shutdown as begun and Exit is called once.
                If Not RunProj.isCLOSING Then RunProj.isCLOSING = True : Application.Exit()
            Else
                e.Cancel = True
                _Полезные_объекты0_Полезные_объекты0.Hide()
            End If
        End If
    End Sub


    ''' <summary>
    ''' When RunProj.isINITIALIZATED is set, the handler returns before the PropertysSobyt is
    ''' constructed, so Zavershit is not reached either.
    ''' </summary>
    Public Sub Окно10Окно10_Created(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim events = New PropertysSobyt(Окно10Окно10.MyObj, e, Nothing, "Создание")

        '----------------------------------
        ':::Окно1.Интернет проверка подкл.::
        If UCase(RunProj.GetObjFromUniqName("Окно1.Интернет1").Props.Checkconnect) = UCase("Нет") Then
            ' Props hold text such as "Да" and "Нет", not Booleans. UCase on both sides makes the
            ' test case-insensitive. With no connection, the browser is hidden and the picture
            ' Рисунок2 is shown in its place.
            RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Visible = "Нет"
            RunProj.GetObjFromUniqName("Окно1.Рисунок2").Props.Visible = "Да"
        End If
        '----------------------------------
        '::_Полезные объекты.Полезные объекты.Файлы и папки:::
        RunProj.GetObjFromUniqName("Окно1.ПамятьПкг").Props.Value = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile( _
        "\\Рисунки\3", "по умолчанию")
        ' Each Память object gets its Value from Openfile on a path under "\\Рисунки". Every call
        ' passes "по умолчанию" as the second argument.
        RunProj.GetObjFromUniqName("Окно1.ПамятьПЛкг").Props.Value = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile( _
        "\\Рисунки\2", "по умолчанию")
        '----------------------------------
        '::_Полезные объекты.Полезные объекты.Файлы и папки:::
        RunProj.GetObjFromUniqName("Окно1.ПамятьАСКГ").Props.Value = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile( _
        "\\Рисунки\1", "по умолчанию")
        ' ПамятьАСнац, ПамятьПЛнац and ПамятьПнац all read "\\Рисунки\4", so the three start with
        ' the same value.
        RunProj.GetObjFromUniqName("Окно1.ПамятьАСнац").Props.Value = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile( _
        "\\Рисунки\4", "по умолчанию")
        '----------------------------------
        '::_Полезные объекты.Полезные объекты.Файлы и папки:::
        RunProj.GetObjFromUniqName("Окно1.ПамятьПЛнац").Props.Value = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile( _
        "\\Рисунки\4", "по умолчанию")
        RunProj.GetObjFromUniqName("Окно1.ПамятьПнац").Props.Value = RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile( _
        "\\Рисунки\4", "по умолчанию")
        '----------------------------------
        events.Zavershit()

    End Sub

    Public Sub Окно10Браузер10_Statustextchanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RunProj.isINITIALIZATED Then Exit Sub
        ' The label is filled from the browser's Props.Statustext rather than from sender, so it
        ' reads the value through the same Props layer as the rest of the form.
        Dim events = New PropertysSobyt(Окно10Браузер10.MyObj, e, Nothing, "Статусная строка изменилась")

        '----------------------------------
        ':::Окно1.Надпись2 изм.текст::
        RunProj.GetObjFromUniqName("Окно1.Надпись2").Props.Text = RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Statustext
        '----------------------------------
        events.Zavershit()

    End Sub

    Public Sub Окно10Браузер10_Cangoforwardchanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RunProj.isINITIALIZATED Then Exit Sub
        ' The event name passed here and in the other constructors is the Russian text of the
        ' event, for example "Создание" for creation.
        Dim events = New PropertysSobyt(Окно10Браузер10.MyObj, e, Nothing, "Вперед можно изменилось")

        '----------------------------------
        ':::Окно1.Браузер1::
        If UCase(RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Cangoforward) = UCase("Да") Then
            ' The forward tool follows Cangoforward: "Да" enables it and "Нет" disables it.
            RunProj.GetObjFromUniqName("Окно1.ИнструментВперед").Props.Enabled = "Да"
        ElseIf UCase(RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Cangoforward) = UCase("Нет") Then
            ' A Cangoforward value other than "Да" or "Нет" matches neither branch and leaves
            ' Enabled as it was.
            RunProj.GetObjFromUniqName("Окно1.ИнструментВперед").Props.Enabled = "Нет"
        End If
        '----------------------------------
        events.Zavershit()

    End Sub
End Module
