Imports System.Collections.Concurrent
Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Text
Imports System.Threading
Imports ApacheLogAnalyzer

' The window tests share one display and one message loop, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens MainForm as Program does and drives it as a user would: clicks buttons, answers message
''' boxes and types file names into the file dialogs.
''' </summary>
Friend NotInheritable Class FormDriver
    Implements IDisposable

    Public ReadOnly Form As MainForm
    ''' <summary>Captions of the message boxes seen, in order.</summary>
    Public ReadOnly Messages As New List(Of String)()
    ''' <summary>The button pressed on the next message boxes.</summary>
    Public Property Answer As DialogResult = DialogResult.OK
    ''' <summary>What is typed into the next file dialog's name box; Nothing cancels it.</summary>
    Public Property DialogFileNames As String

    Private ReadOnly watcher As New System.Windows.Forms.Timer() With {.Interval = 50}
    Private analysisEnded As Boolean

    Private Shared ReadOnly uiWork As New BlockingCollection(Of Action)()
    Private Shared uiThread As Thread

    ''' <summary>
    ''' Opens a MainForm and runs the test with it on one long-lived single-threaded apartment, as
    ''' the program's own thread: the worker's progress and completion come back to it.
    ''' </summary>
    Public Shared Sub Run(test As Action(Of FormDriver))
        OnUiThread(
            Sub()
                Using driver As New FormDriver()
                    test(driver)
                End Using
            End Sub)
    End Sub

    Public Shared Sub OnUiThread(work As Action)
        SyncLock uiWork
            If uiThread Is Nothing Then
                uiThread = New Thread(
                    Sub()
                        For Each item As Action In uiWork.GetConsumingEnumerable()
                            item()
                        Next
                    End Sub) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock

        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            uiWork.Add(
                Sub()
                    Try
                        work()
                    Catch ex As Exception
                        failure = ExceptionDispatchInfo.Capture(ex)
                    Finally
                        done.Set()
                    End Try
                End Sub)
            done.Wait()
        End Using
        failure?.Throw()
    End Sub

    Private Sub New()
        Me.New(New MainForm())
        Form.Show()
        Pump()
    End Sub

    ''' <summary>Drives a MainForm that is already open.</summary>
    Public Sub New(openForm As MainForm)
        Form = openForm
        ' Numbers and dates are shown in one fixed culture, so the expected texts do not depend on
        ' the machine.
        CultureInfo.DefaultThreadCurrentCulture = CultureInfo.InvariantCulture
        CultureInfo.CurrentCulture = CultureInfo.InvariantCulture
        AddHandler Worker.RunWorkerCompleted, Sub() analysisEnded = True
        AddHandler watcher.Tick, AddressOf AnswerDialogs
        watcher.Start()
    End Sub

    Public Function Find(Of T As Control)(name As String) As T
        Return DirectCast(Form.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Click(buttonName As String)
        Find(Of Button)(buttonName).PerformClick()
        Pump()
    End Sub

    Public ReadOnly Property Worker As BackgroundWorker
        Get
            Return DirectCast(GetType(MainForm).GetField("analysisWorker", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Form), BackgroundWorker)
        End Get
    End Property

    Public Sub ShowTab(tabName As String)
        Find(Of TabControl)("resultsTabs").SelectedTab = Find(Of TabPage)(tabName)
        Pump()
    End Sub

    Public Function Grid(name As String) As DataGridView
        Return Find(Of DataGridView)(name)
    End Function

    Public Function Text(name As String) As String
        Return Find(Of Control)(name).Text
    End Function

    ''' <summary>Chooses the files with "Выбрать файлы" and its dialog.</summary>
    Public Sub ChooseFiles(ParamArray paths As String())
        DialogFileNames = String.Join(" ", paths.Select(Function(p) """" & p & """"))
        Click("browseButton")
    End Sub

    ''' <summary>Drops the files on the window, as the desktop's drag and drop does.</summary>
    Public Function Drop(ParamArray paths As String()) As DragDropEffects
        Dim data As New DataObject(DataFormats.FileDrop, paths)
        Dim args As New DragEventArgs(data, 0, 10, 10, DragDropEffects.All, DragDropEffects.None)
        RaiseProtected("OnDragEnter", args)
        If args.Effect <> DragDropEffects.None Then
            RaiseProtected("OnDragDrop", args)
        End If
        Pump()
        Return args.Effect
    End Function

    Public Sub RaiseProtected(methodName As String, args As EventArgs, Optional target As Object = Nothing)
        target = If(target, Form)
        target.GetType().GetMethod(methodName, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>Processes window messages until the running analysis has ended.</summary>
    Public Sub WaitForAnalysis()
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        Do While Not analysisEnded AndAlso DateTime.Now < deadline
            Pump()
            Thread.Sleep(5)
        Loop
        Assert.True(analysisEnded, "the analysis did not end")
        analysisEnded = False
        Pump()
    End Sub

    Public Sub Pump()
        For index As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If dialog Is Form OrElse Not dialog.Modal Then
                Continue For
            End If
            Dim buttons As List(Of Button) = dialog.Controls.OfType(Of Button)().ToList()
            Dim nameBox As ComboBox = dialog.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown)
            If nameBox IsNot Nothing Then
                ' A file dialog: type the names and open or save, or cancel it.
                If DialogFileNames Is Nothing Then
                    buttons.First(Function(b) b.DialogResult = DialogResult.Cancel).PerformClick()
                Else
                    nameBox.Text = DialogFileNames
                    DialogFileNames = Nothing
                    buttons.First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                End If
            Else
                Messages.Add(dialog.Text)
                Dim pressed As Button = buttons.FirstOrDefault(Function(b) b.DialogResult = Answer)
                If pressed IsNot Nothing Then
                    pressed.PerformClick()
                Else
                    dialog.DialogResult = Answer
                End If
            End If
        Next
    End Sub

    ''' <summary>Writes a log file in the temporary folder and returns its path.</summary>
    Public Shared Function WriteLog(content As String, Optional encoding As Encoding = Nothing, Optional name As String = "access.log") As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim filePath As String = Path.Combine(folder, name)
        File.WriteAllText(filePath, content, If(encoding, New UTF8Encoding(False)))
        Return filePath
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        watcher.Stop()
        If Worker.IsBusy Then
            Worker.CancelAsync()
            WaitForAnalysis()
        End If
        Form.Dispose()
        Pump()
    End Sub
End Class
