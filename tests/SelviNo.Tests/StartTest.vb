' Checks a fresh start as shareware: the window title carries version and shareware label, no full
' version, and bitmap text is set.
Imports SelviNo

Public Class StartTest

    <Fact>
    Public Sub ProgrammStartetAlsShareware()
        Dim f = Hauptform()
        Dim titel = Ui(Function() f.Text)
        Assert.Contains("V 4.03", titel)
        Assert.Contains("Sharewareversion", titel)
        Assert.False(ModuleInit.prg.vollversion)
        Assert.NotNull(ModuleInit.prg.BmpText)
    End Sub

End Class
