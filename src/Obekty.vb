''' <summary>
''' The program's objects. Each one is known by a unique name, hands itself to PropertysSobyt as
''' MyObj and keeps its settings as text in Props ("Да"/"Нет" for switches).
''' </summary>
Public Class Props
    Protected Obj As Object

    Public Sub New(ByVal obj As Object)
        Me.Obj = obj
    End Sub

    Public WriteOnly Property Visible As String
        Set(ByVal value As String)
            Obj.Visible = DaOrNet(value)
        End Set
    End Property

    Public WriteOnly Property Enabled As String
        Set(ByVal value As String)
            Obj.Enabled = DaOrNet(value)
        End Set
    End Property

    Public WriteOnly Property Height As String
        Set(ByVal value As String)
            Obj.Height = CInt(ToDouble(value))
        End Set
    End Property

    Public Property Text As String
        Get
            Return Obj.Text
        End Get
        Set(ByVal value As String)
            Obj.Text = value
        End Set
    End Property

    ''' <summary>The value rounded to a whole number, halves away from zero, as text.</summary>
    Public Shared Function Round(ByVal value As Object) As String
        Return CStr(Math.Round(ToDouble(value), MidpointRounding.AwayFromZero))
    End Function
End Class

Public Class runF
    Inherits Form
    Public MyObj As Object = Me
    Public Props As New FormProps(Me)
End Class

Public Class FormProps
    Inherits Props
    ''' <summary>"Да": closing this form ends the program; "Нет": closing only hides it.</summary>
    Public MainForm As String = "Нет"
    ''' <summary>"Да": every close of this form is refused.</summary>
    Public ForbidClose As String = "Нет"

    Public Sub New(ByVal obj As Object)
        MyBase.New(obj)
    End Sub
End Class

Public Class runB
    Inherits Button
    Public MyObj As Object = Me
    Public Props As New Props(Me)
End Class

Public Class runT
    Inherits TextBox
    Public MyObj As Object = Me
    Public Props As New TextProps(Me)
End Class

Public Class TextProps
    Inherits Props
    ''' <summary>"Да" for a number field, which takes only digits and a decimal separator.</summary>
    Public OnlyNumbers As String = "Нет"

    Public Sub New(ByVal obj As Object)
        MyBase.New(obj)
    End Sub
End Class

Public Class runLb
    Inherits Label
    Public MyObj As Object = Me
    Public Props As New Props(Me)
End Class

Public Class runPb
    Inherits PictureBox
    Public MyObj As Object = Me
    Public Props As New Props(Me)
End Class

Public Class runPn
    Inherits Panel
    Public MyObj As Object = Me
    Public Props As New Props(Me)
End Class

''' <summary>A button of the browser's toolbar.</summary>
Public Class runTsb
    Inherits ToolStripButton
    Public MyObj As Object = Me
    Public Props As New Props(Me)
End Class

Public Class runRT
    Inherits RichTextBox
    Public MyObj As Object = Me
    Public Props As New RichProps(Me)
End Class

Public Class RichProps
    Inherits Props
    ''' <summary>"Да": a clicked link is opened.</summary>
    Public InternetLink As String = "Нет"

    Public Sub New(ByVal obj As Object)
        MyBase.New(obj)
    End Sub

    ''' <summary>
    ''' Opens the link the way the system opens a web address. Mono's own shell opening finds the
    ''' desktop's opener, xdg-open, but never starts it, so there it is started by name.
    ''' </summary>
    Public Sub GoInternetLink(ByVal link As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & link & """")
        Else
            Process.Start(link)
        End If
    End Sub
End Class

Public Class runW
    Inherits WebBrowser
    Public MyObj As Object = Me
    Public Props As New WebProps(Me)
    ''' <summary>The last well-formed link that the status text showed.</summary>
    Public lastLink As String
End Class

Public Class WebProps
    Inherits Props
    Private adres As String

    Public Sub New(ByVal obj As Object)
        MyBase.New(obj)
    End Sub

    ''' <summary>The address that the browser was last sent to; setting it navigates there.</summary>
    Public Property Url As String
        Get
            Return adres
        End Get
        Set(ByVal value As String)
            adres = value
            Obj.Navigate(value)
        End Set
    End Property

    Public ReadOnly Property Statustext As String
        Get
            Return Obj.StatusText
        End Get
    End Property

    Public ReadOnly Property Cangoback As String
        Get
            Return DaNet(Obj.CanGoBack)
        End Get
    End Property

    Public ReadOnly Property Cangoforward As String
        Get
            Return DaNet(Obj.CanGoForward)
        End Get
    End Property

    Public Sub Goback()
        Obj.GoBack()
    End Sub

    Public Sub Goforward()
        Obj.GoForward()
    End Sub

    Public Sub Gohome()
        Obj.GoHome()
    End Sub

    ''' <summary>"полностью" reloads everything; anything else is a normal refresh.</summary>
    Public Sub Refreshpage(ByVal kak As String)
        Obj.Refresh(If(kak = "полностью", WebBrowserRefreshOption.Completely, WebBrowserRefreshOption.Normal))
    End Sub
End Class

''' <summary>The check of the computer's network connection.</summary>
Public Class runI
    Public MyObj As Object = Me
    Public Props As New ConnectProps
End Class

Public Class ConnectProps
    ''' <summary>"Да" when the computer reports a network connection; it calls no address.</summary>
    Public ReadOnly Property Checkconnect As String
        Get
            Return DaNet(My.Computer.Network.IsAvailable)
        End Get
    End Property
End Class

''' <summary>A value that the program keeps in memory.</summary>
Public Class runM
    Public MyObj As Object = Me
    Public Props As New MemProps
End Class

Public Class MemProps
    Public Value As String = ""
End Class

''' <summary>A helper object of the form "_Полезные объекты": files, system, ...</summary>
Public Class PoleznieObj
    Public MyObj As Object = Me
    Public Props As New PoleznieProps
End Class

Public Class PoleznieProps
    ''' <summary>A path that begins "\\" lies in the program's own folder; "\" separates folders.</summary>
    Private Function PolnyiPut(ByVal put As String) As String
        If put.StartsWith("\\") Then put = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, put.Substring(2))
        Return put.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    Private Function Kodirovka(ByVal imya As String) As Encoding
        Return If(imya = "по умолчанию", Encoding.UTF8, Encoding.GetEncoding(imya))
    End Function

    Public Function Openfile(ByVal put As String, ByVal kodirovka As String) As String
        Return File.ReadAllText(PolnyiPut(put), Me.Kodirovka(kodirovka))
    End Function

    Public Sub Saveinfile(ByVal put As String, ByVal tekst As String, ByVal kodirovka As String)
        put = PolnyiPut(put)
        Directory.CreateDirectory(Path.GetDirectoryName(put))
        File.WriteAllText(put, tekst, Me.Kodirovka(kodirovka))
    End Sub

    Public Sub Run(ByVal programma As String, ByVal argumenty As String)
        Process.Start(programma, argumenty)
    End Sub
End Class
