''' <summary>
''' The runtime that the generated handlers in CodeAlg call: the running project with its registry
''' of unique names, and the conversions between the text settings and numbers or Booleans.
''' </summary>
Public Module peremens
    ''' <summary>Marks the names of the parameters that the runtime itself gives an event.</summary>
    Public Const MyZnak As String = "@"

    Public RunProj As New Proekt

    ''' <summary>The word in the program's language; the program has only one.</summary>
    Public Function trans(ByVal slovo As String) As String
        Return slovo
    End Function

    ''' <summary>True for "Да" in any case, False for anything else.</summary>
    Public Function DaOrNet(ByVal value As Object) As Boolean
        Return UCase(CStr(value)) = UCase(trans("Да"))
    End Function

    Public Function DaNet(ByVal value As Boolean) As String
        Return trans(If(value, "Да", "Нет"))
    End Function

    ''' <summary>
    ''' A field's text as a number. Both "3,14" and "12.56" read as decimals, and an empty field or
    ''' text with no number in front reads 0.
    ''' </summary>
    Public Function ToDouble(ByVal value As Object) As Double
        Return Val(Replace(CStr(value), ",", "."))
    End Function

    ''' <summary>
    ''' True, so that the key is dropped, for a character other than a digit, a decimal separator
    ''' or a control key in a text box whose OnlyNumbers setting is "Да". Other fields take any text.
    ''' </summary>
    Public Function TextBoxAllow(ByVal sender As Object, ByVal e As KeyPressEventArgs) As Boolean
        If Not DaOrNet(sender.Props.OnlyNumbers) Then Return False
        Return Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "."c OrElse e.KeyChar = ","c)
    End Function

    ''' <summary>A link that asks for a new window opens the browser's last link in the browser itself.</summary>
    Public Sub WebBrowser_NewWindowNado(ByVal sender As Object, ByVal e As CancelEventArgs)
        e.Cancel = True
        sender.Props.Url = sender.lastLink
    End Sub
End Module

Public Class Proekt
    ''' <summary>True while the start builds the forms; every handler does nothing then.</summary>
    Public isINITIALIZATED As Boolean
    ''' <summary>True once the main form has begun to end the program.</summary>
    Public isCLOSING As Boolean
    Public Obekty As New Dictionary(Of String, Object)

    Public Function GetObjFromUniqName(ByVal UniqName As String) As Object
        Return Obekty(UniqName)
    End Function
End Class

''' <summary>
''' The event being handled, with the parameters that the runtime gives it. Each handler creates
''' one and ends it with Zavershit.
''' </summary>
Public Class PropertysSobyt
    Private Paramy As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    ''' <param name="dopParamy">Extra parameters; no handler passes any.</param>
    Public Sub New(ByVal obj As Object, ByVal e As EventArgs, ByVal dopParamy As Object, ByVal imyaSobytiya As String)
        If TypeOf e Is KeyEventArgs Then
            ' Enter and Return are one key, which .NET may name "Return".
            Dim klavisha As Keys = CType(e, KeyEventArgs).KeyCode
            Paramy(MyZnak & "НАЖАТАЯ КЛАВИША") = If(klavisha = Keys.Enter, "Enter", klavisha.ToString())
        End If
    End Sub

    ''' <summary>The event's parameter of that name, in any case; Nothing when it has none.</summary>
    Public Function ParamyUp(ByVal imya As String) As Object
        Dim value As Object = Nothing
        Paramy.TryGetValue(imya, value)
        Return value
    End Function

    ''' <summary>Ends the event; it holds nothing open that has to be released.</summary>
    Public Sub Zavershit()
    End Sub
End Class
