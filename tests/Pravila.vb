' The runtime's rules that every job rests on.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Pravila
    <Fact>
    Public Sub ToDouble_ReadsCommaAndPointAsDecimalsAndEmptyAsZero()
        ' The comma is replaced with a point before Val reads the text, so "3,14" and "12.56" both
        ' come back as decimals rather than stopping at the comma.
        Assert.Equal(3.14, ToDouble("3,14"))
        Assert.Equal(12.56, ToDouble("12.56"))
        Assert.Equal(0.0, ToDouble(""))
    End Sub

    <Fact>
    Public Sub Round_GivesWholeNumberAsText()
        ' Round must take a number or comma text and give the whole number as text, with 2.5 going
        ' up to "3" and "7,4" reading as 7.4.
        Assert.Equal("3", Props.Round(2.5))
        Assert.Equal("7", Props.Round("7,4"))
    End Sub

    <Fact>
    Public Sub DaOrNet_IsTrueOnlyForDaInAnyCase()
        ' DaOrNet upper-cases both sides before comparing, so "да" and "ДА" match while "Нет" and
        ' an empty value do not.
        Assert.True(DaOrNet("да"))
        Assert.True(DaOrNet("ДА"))
        Assert.False(DaOrNet("Нет"))
        Assert.False(DaOrNet(""))
    End Sub

    <Fact>
    Public Sub Saveinfile_CreatesTheFolderInTheProgramsOwnFolder()
        Dim papka As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Проба")
        Try
            Dim faily As New PoleznieObj
            faily.Props.Saveinfile("\\Проба\а", "текст", "по умолчанию")
            Assert.True(File.Exists(Path.Combine(papka, "а")))
            Assert.Equal("текст", faily.Props.Openfile("\\Проба\а", "по умолчанию"))
        Finally
            ' The folder is deleted in Finally, so the next run starts without it even after a
            ' failed assert.
            If Directory.Exists(papka) Then Directory.Delete(papka, True)
        End Try
    End Sub
End Class
