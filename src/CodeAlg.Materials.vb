' Click handlers that switch which objects on "Окно1" are visible and move values between text
' fields, memory objects and files through the "_Полезные объекты._Файлы и папки" object. Every
' handler returns at once while RunProj.isINITIALIZATED is set, and otherwise sits between a
' PropertysSobyt event object built with "Клик" and a closing Ev.Zavershit() call. The "АС" and
' "Полимер" pairs mirror each other: the first handler of each pair copies memory values into the
' shared fields Текст2Наценка and ТекстСТКГ, and the save handler of that pair copies them back
' and also writes them to files.
Imports System, System.Security.Cryptography, System.IO, System.Text
Imports System.Net.Dns, System.Windows.Forms, Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime, System.Xml, System.Net, System.Math

Partial Module CodeAlg

    Public Sub Окно10РасчетОбьем0_Click(sender As Object, e As EventArgs)
        ' Return before the event object is made, so no Zavershit call is needed on this path.
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Ev As New PropertysSobyt(Окно10РасчетОбьем0.MyObj, e, Nothing, "Клик")
        ' Visible is set with the strings "Да" and "Нет", not with Boolean values.
        RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно1.Панель 2").Props.Visible = "Да"
        RunProj.GetObjFromUniqName("Окно1.Рисунок2").Props.Visible = "Нет"
        RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Visible = "Нет"
        Ev.Zavershit()
    End Sub

    Public Sub Окно10КнопкаАС0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Ev As New PropertysSobyt(Окно10КнопкаАС0.MyObj, e, Nothing, "Клик")
        ' Антистрес, Текст2Наценка and ТекстСТКГ are shared with the "Полимер" handler, so they
        ' show whichever mode was loaded last.
        RunProj.GetObjFromUniqName("Окно1.Антистрес").Props.Text = "Пенополиуретан"
        RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text = RunProj.GetObjFromUniqName("Окно1.ПамятьАСнац").Props.Value
        RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text = RunProj.GetObjFromUniqName("Окно1.ПамятьАСКГ").Props.Value
        RunProj.GetObjFromUniqName("Окно1.Панель 1").Props.Visible = "Да"
        RunProj.GetObjFromUniqName("Окно1.Текст1").Props.Text = RunProj.GetObjFromUniqName("Окно1.ТекстАСсылка").Props.Text
        RunProj.GetObjFromUniqName("Окно1.КнопкаАС").Props.Height = 23
        RunProj.GetObjFromUniqName("Окно1.КнопкаПЛ").Props.Height = 23
        RunProj.GetObjFromUniqName("Окно1.Полимер").Props.Height = 23
        Окно10РасчетАС0_Click(Окно10РасчетАС0, Nothing)
        ' The file read runs last, after the calculation call has returned.
        RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Text = RunProj.GetObjFromUniqName("_Полезные объекты." & "_Файлы и папки").Props.Openfile("\\Рисунки\АС",
        "по умолчанию")
        Ev.Zavershit()
    End Sub

    Public Sub Окно10КнопкаСохрАС0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Ev As New PropertysSobyt(Окно10КнопкаСохрАС0.MyObj, e, Nothing, "Клик")
        ' The memory objects are updated first, so a later "АС" click reloads these values even
        ' without a file read.
        RunProj.GetObjFromUniqName("Окно1.ПамятьАСКГ").Props.Value = RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text
        RunProj.GetObjFromUniqName("Окно1.ПамятьАСнац").Props.Value = RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text
        ' In this handler ТекстСТКГ goes to "\\Рисунки\1" and the mark-up goes to "\\Рисунки\4".
        RunProj.GetObjFromUniqName("_Полезные объекты." & "_Файлы и папки").Props.Saveinfile("\\Рисунки\1",
        RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text, "по умолчанию")
        RunProj.GetObjFromUniqName("_Полезные объекты." & "_Файлы и папки").Props.Saveinfile("\\Рисунки\4",
        RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text, "по умолчанию")
        Ev.Zavershit()
    End Sub

    Public Sub Окно10Полимер0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Ev As New PropertysSobyt(Окно10Полимер0.MyObj, e, Nothing, "Клик")
        ' Reads the "П" memory pair, not the "АС" pair that Окно10КнопкаАС0_Click uses.
        RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text = RunProj.GetObjFromUniqName("Окно1.ПамятьПнац").Props.Value
        RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text = RunProj.GetObjFromUniqName("Окно1.ПамятьПкг").Props.Value
        RunProj.GetObjFromUniqName("Окно1.Антистрес").Props.Text = "Полиуретан"
        RunProj.GetObjFromUniqName("Окно1.Панель 1").Props.Visible = "Да"
        RunProj.GetObjFromUniqName("Окно1.Текст1").Props.Text = RunProj.GetObjFromUniqName("Окно1.ТекстПолимер").Props.Text
        RunProj.GetObjFromUniqName("Окно1.КнопкаАС").Props.Height = 23
        RunProj.GetObjFromUniqName("Окно1.КнопкаПЛ").Props.Height = 23
        RunProj.GetObjFromUniqName("Окно1.Полимер").Props.Height = 23
        Окно10РасчетАС0_Click(Окно10РасчетАС0, Nothing)
        RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Text = RunProj.GetObjFromUniqName("_Полезные объекты." & "_Файлы и папки").Props.Openfile("\\Рисунки\Л",
        "по умолчанию")
        Ev.Zavershit()
    End Sub

    Public Sub Окно10КнопкаПсохранить0_Click(sender As Object, e As EventArgs)
        If RunProj.isINITIALIZATED Then Exit Sub
        Dim Ev As New PropertysSobyt(Окно10КнопкаПсохранить0.MyObj, e, Nothing, "Клик")
        RunProj.GetObjFromUniqName("Окно1.ПамятьПнац").Props.Value = RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text
        RunProj.GetObjFromUniqName("Окно1.ПамятьПкг").Props.Value = RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text
        ' "\\Рисунки\4" is the same path the "АС" save writes, so the file holds the mark-up from
        ' whichever save ran last.
        RunProj.GetObjFromUniqName("_Полезные объекты." + "_Файлы и папки").Props.Saveinfile("\\Рисунки\4",
        RunProj.GetObjFromUniqName("Окно1.Текст2Наценка").Props.Text, "по умолчанию")
        ' ТекстСТКГ for this mode goes to "\\Рисунки\3", while the "АС" save uses "\\Рисунки\1".
        RunProj.GetObjFromUniqName("_Полезные объекты." + "_Файлы и папки").Props.Saveinfile("\\Рисунки\3",
        RunProj.GetObjFromUniqName("Окно1.ТекстСТКГ").Props.Text, "по умолчанию")
        Ev.Zavershit()
    End Sub

End Module
