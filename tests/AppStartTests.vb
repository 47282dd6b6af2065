Imports System.Reflection
Imports ApacheLogAnalyzer

Public Class AppStartTests
    <Fact>
    Public Sub ProgramMainOpensTheMainWindowWithEveryGridJoined()
        Dim tabCount As Integer = -1
        Dim gridCount As Integer = -1
        Dim driver As FormDriver = Nothing
        Dim onIdle As EventHandler =
            Sub()
                Dim form As MainForm = Application.OpenForms.OfType(Of MainForm)().FirstOrDefault()
                If form Is Nothing OrElse driver IsNot Nothing Then
                    Return
                End If
                driver = New FormDriver(form)
                tabCount = driver.Find(Of TabControl)("resultsTabs").TabPages.Count
                gridCount = DirectCast(GetType(MainForm).GetField("grids", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), IDictionary).Count
                ' The start button's handler is joined: with no file chosen it says so.
                driver.Click("startButton")
                form.Close()
            End Sub
        ' The program gets a thread of its own, since its message loop ends with the window. Mono
        ' sends every thread's worker events through one hidden control, made by the first control
        ' of the process: that one is made first on the thread that the other window tests share.
        FormDriver.OnUiThread(Sub() Call New Control().Dispose())
        Dim programThread As New Threading.Thread(
            Sub()
                AddHandler Application.Idle, onIdle
                GetType(MainForm).Assembly.GetType("ApacheLogAnalyzer.Program").GetMethod("Main").Invoke(Nothing, Nothing)
            End Sub)
        programThread.SetApartmentState(Threading.ApartmentState.STA)
        programThread.Start()
        Assert.True(programThread.Join(TimeSpan.FromSeconds(30)), "the main window did not close")

        Assert.Equal(17, tabCount)
        Assert.Equal(17, gridCount)
        Assert.Equal({"Файлы не выбраны"}, driver.Messages)
    End Sub
End Class
