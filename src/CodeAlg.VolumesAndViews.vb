Partial Module CodeAlg

Public WithEvents Окно10КнопкаШарРазд0 As runB
Public WithEvents Окно10ТекстДК0 As runT
Public WithEvents Окно10ТекстВК0 As runT
Public WithEvents Окно10КнопкаОбКон0 As runB
Public WithEvents Окно10Заказать0 As runB

Public Sub Окно10КнопкаШарРазд0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
If peremens.RunProj.isINITIALIZATED Then Exit Sub
		Dim mysobytie As New PropertysSobyt(Окно10КнопкаШарРазд0.MyObj, e, Nothing, "Клик")
		' The radius is half of Окно1.ТекстДшара, and r cubed times 12.56 (4 × 3.14) over 3 gives
		' 4/3·π·r³. For example, a diameter of 6 gives 27 × 12.56 / 3 = 113.04 before Props.Round.
		peremens.RunProj.GetObjFromUniqName("Окно1.НадписьОбШар").Props.Text = Props.Round(Math.Pow(peremens.ToDouble(peremens.RunProj.GetObjFromUniqName("Окно1.ТекстДшара").Props.Text) / 2, 3) * 12.56 / 3)
		' Обьем receives the rounded label text, not the raw value, so the form calculation works
		' from the rounded volume.
		peremens.RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно1.НадписьОбШар").Props.Text
		mysobytie.Zavershit()
End Sub

Public Sub Окно10ТекстДК0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10ТекстДК0.MyObj, e, Nothing, "Клик")
	' Clears the diameter field that both the cone and cylinder formulas read.
	peremens.RunProj.GetObjFromUniqName("Окно1.ТекстДК").Props.Text = ""
	mysobytie.Zavershit()
End Sub

Sub Окно10ТекстВК0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10ТекстВК0.MyObj, e, Nothing, "Клик")
	' Clears the height field that the cone and cylinder formulas read.
	peremens.RunProj.GetObjFromUniqName("Окно1.ТекстВК").Props.Text = ""
	mysobytie.Zavershit()
End Sub

Sub Окно10КнопкаОбКон0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10КнопкаОбКон0.MyObj, e, Nothing, "Клик")
	' Cone volume is π·r²·h/3 with π taken as 3.14. A diameter of 4 and a height of 3 give 2² ×
	' 3.14 × 3 / 3 = 12.56.
	peremens.RunProj.GetObjFromUniqName("Окно1.НадписьОбКон").Props.Text = Props.Round(Math.Pow(peremens.ToDouble(peremens.RunProj.GetObjFromUniqName("Окно1.ТекстДК").Props.Text) / 2, 2) * 3.14 * peremens.ToDouble(peremens.RunProj.GetObjFromUniqName("Окно1.ТекстВК").Props.Text) / 3)
	peremens.RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно1.НадписьОбКон").Props.Text
	mysobytie.Zavershit()
End Sub

Sub Окно10Заказать0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10Заказать0.MyObj, e, Nothing, "Клик")
	' The contact text is copied into Текст1 before the visibility switch, so it is already in
	' place when Браузер1 is set to "Да".
	peremens.RunProj.GetObjFromUniqName("Окно1.Текст1").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно1.Контакт").Props.Text
	peremens.RunProj.GetObjFromUniqName("Окно1.Панель 2").Props.Visible = "Нет"
	peremens.RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Visible = "Да"
	peremens.RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Visible = "Нет"
	mysobytie.Zavershit()
End Sub

Sub Окно10Кнопка20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно10Кнопка20.Click
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10Кнопка20.MyObj, e, Nothing, "Клик")
	' Passes "calc" with an empty second argument to the Run method of the _Система object.
	peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Система").Props.Run("calc", "")
	mysobytie.Zavershit()
End Sub

Sub Окно10КнопкаЦил0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно10КнопкаЦил0.Click
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10КнопкаЦил0.MyObj, e, Nothing, "Клик")
	' Sets the shared ТекстДК/ТекстВК inputs up for the cylinder. Панель 5 is set to "Да", and 4
	' and 3 to "Нет". The cylinder button is set to "Да" and the cone button to "Нет", so only one
	' volume button is offered at a time.
	peremens.RunProj.GetObjFromUniqName("Окно1.Панель 5").Props.Visible = "Да"
	peremens.RunProj.GetObjFromUniqName("Окно1.Панель 4").Props.Visible = "Нет"
	peremens.RunProj.GetObjFromUniqName("Окно1.Панель 3").Props.Visible = "Нет"
	peremens.RunProj.GetObjFromUniqName("Окно1.Надпись5").Props.Text = "Цилиндр"
	peremens.RunProj.GetObjFromUniqName("Окно1.КнопкаОбЦилиндр").Props.Visible = "Да"
	peremens.RunProj.GetObjFromUniqName("Окно1.КнопкаОбКон").Props.Visible = "Нет"
	mysobytie.Zavershit()
End Sub

Sub Окно10КнопкаОбЦилиндр0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно10КнопкаОбЦилиндр0.Click
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10КнопкаОбЦилиндр0.MyObj, e, Nothing, "Клик")
	' Uses the cone formula without the division by 3, π·r²·h, so a diameter of 4 and a height of
	' 3 give 37.68. The result goes into НадписьОбКон, the same label the cone handler writes.
	peremens.RunProj.GetObjFromUniqName("Окно1.НадписьОбКон").Props.Text = Props.Round(Math.Pow(peremens.ToDouble(peremens.RunProj.GetObjFromUniqName("Окно1.ТекстДК").Props.Text) / 2, 2) * 3.14 * peremens.ToDouble(peremens.RunProj.GetObjFromUniqName("Окно1.ТекстВК").Props.Text))
	peremens.RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text = peremens.RunProj.GetObjFromUniqName("Окно1.НадписьОбКон").Props.Text
	mysobytie.Zavershit()
End Sub

Sub Окно10КнопкаОпысАС0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно10КнопкаОпысАС0.Click
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10КнопкаОпысАС0.MyObj, e, Nothing, "Клик")
	' Mirrors the Образцы handler below: each sets the text document or the browser and the other
	' view's button to "Да", and its own button to "Нет".
	peremens.RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Visible = "Да"
	peremens.RunProj.GetObjFromUniqName("Окно1.КнопкаОбразцы").Props.Visible = "Да"
	peremens.RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Visible = "Нет"
	peremens.RunProj.GetObjFromUniqName("Окно1.КнопкаОпысАС").Props.Visible = "Нет"
	mysobytie.Zavershit()
End Sub

Sub Окно10КнопкаОбразцы0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно10КнопкаОбразцы0.Click
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10КнопкаОбразцы0.MyObj, e, Nothing, "Клик")
	peremens.RunProj.GetObjFromUniqName("Окно1.КнопкаОпысАС").Props.Visible = "Да"
	peremens.RunProj.GetObjFromUniqName("Окно1.Браузер1").Props.Visible = "Да"
	peremens.RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Visible = "Нет"
	peremens.RunProj.GetObjFromUniqName("Окно1.КнопкаОбразцы").Props.Visible = "Нет"
	peremens.RunProj.GetObjFromUniqName("Окно1.Панель 2").Props.Visible = "Нет"
	mysobytie.Zavershit()
End Sub

Sub Окно10КнопкаРасчФорм0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно10КнопкаРасчФорм0.Click
If peremens.RunProj.isINITIALIZATED Then Exit Sub
	Dim mysobytie As New PropertysSobyt(Окно10КнопкаРасчФорм0.MyObj, e, Nothing, "Клик")
	' Depends on Обьем having been filled by a sphere, cone or cylinder click. The volume is
	' multiplied by 2.5 and 0.28, so 12.56 gives 8.792 before rounding.
	peremens.RunProj.GetObjFromUniqName("Окно1.Форма").Props.Text = Props.Round(peremens.ToDouble(peremens.RunProj.GetObjFromUniqName("Окно1.Обьем").Props.Text) * 2.5 * 0.28)
	' The text returned by Openfile replaces the document's text before the document is set
	' visible.
	peremens.RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Text = peremens.RunProj.GetObjFromUniqName("_Полезные объекты._Файлы и папки").Props.Openfile("\\Рисунки\Ф", "по умолчанию")
	peremens.RunProj.GetObjFromUniqName("Окно1.Текстовый документ1").Props.Visible = "Да"
	mysobytie.Zavershit()
End Sub

End Module

''' <summary>
''' Each constructor fills only some of the three parallel arrays, so splity or indexy may stay
''' Nothing depending on the overload used.
''' </summary>
Structure MySplitStruct
    Dim splity() As String
    Dim texty() As String
    Dim indexy() As Integer

    ''' <summary>
    ''' indexy is left Nothing by this overload.
    ''' </summary>
    Public Sub New(ByVal splits() As String, ByVal texts() As String)
        splity = splits
        texty = texts
    End Sub
    ''' <summary>
    ''' The Boolean is never read and only distinguishes this overload. splity stays Nothing, and
    ''' indexy holds a single 0.
    ''' </summary>
    Public Sub New(ByVal nennuzhnaya_peremennaya As Boolean, ByVal ParamArray texts() As String)
        texty = texts
        ReDim indexy(0)
        indexy(0) = 0
    End Sub
    Public Sub New(ByVal splits() As String, ByVal texts() As String, ByVal indexs() As Integer)
        splity = splits
        texty = texts
        indexy = indexs
    End Sub
    ''' <summary>
    ''' Wraps one string as a one-element texty. splity and indexy each get a single zero, which is
    ''' converted to String for splity.
    ''' </summary>
    Public Sub New(ByVal texts As String)
        ReDim splity(0)
        splity(0) = 0
        ReDim texty(0)
        texty(0) = texts
        ReDim indexy(0)
        indexy(0) = 0
    End Sub
End Structure
