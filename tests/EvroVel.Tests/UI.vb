Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread, as the program does, and answers the modal dialogs
''' that its jobs show: message boxes are recorded and answered with the next queued button
''' ("Yes", "No", "OK", "Cancel"; OK or Yes when none is queued), file dialogs take the next
''' queued path, and other modal windows are recorded and closed.
''' </summary>
Public Module UI

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of String)
    ' The names of the child windows that the main window opened at start.
    Public ReadOnly StartTitles As New List(Of String)
    Public StartText As String
    Private Context As SynchronizationContext
    Private Ticker As System.Windows.Forms.Timer

    Private Sub Start()
        If Context IsNot Nothing Then Exit Sub
        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(Sub()
                                     Context = New WindowsFormsSynchronizationContext()
                                     SynchronizationContext.SetSynchronizationContext(Context)
                                     Ticker = New System.Windows.Forms.Timer With {.Interval = 150}
                                     AddHandler Ticker.Tick, AddressOf AnswerDialogs
                                     Ticker.Start()
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs the action on the UI thread and waits for it; its exception comes back here.</summary>
    Public Sub Run(ByVal action As Action)
        Start()
        Dim failure As Exception = Nothing
        Context.Send(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ex
                         End Try
                     End Sub, Nothing)
        If failure IsNot Nothing Then Throw New Exception("On the UI thread: " & failure.Message, failure)
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = f())
        Return result
    End Function

    ''' <summary>The program's main window, shown once, with every child window of an earlier test gone.</summary>
    Public Function MainWindow() As EvroVel.Main
        Return Run(Function()
                       Dim m As EvroVel.Main = EvroVel.My.MyProject.Forms.Main
                       If Not m.Visible Then
                           m.Show()
                           StartTitles.AddRange(m.MdiChildren.Select(Function(f) f.Name))
                           StartText = m.Text
                       End If
                       For Each child As Form In m.MdiChildren
                           child.Dispose()
                       Next
                       Application.DoEvents()
                       Messages.Clear()
                       Answers.Clear()
                       Return m
                   End Function)
    End Function

    ''' <summary>The open child windows of the main window whose title starts with the text.</summary>
    Public Function Child(Of T As Form)(ByVal titleStart As String) As T
        Return Run(Function() EvroVel.My.MyProject.Forms.Main.MdiChildren.OfType(Of T)().LastOrDefault(Function(f) f.Text.StartsWith(titleStart)))
    End Function

    ''' <summary>A folder of its own for each test's project files.</summary>
    Public Function TempFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "evrovel-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Creates a project as a user does: File > New Project, Project Info filled in, saved through
    ''' the save dialog to a new file. Returns the workbook window.
    ''' </summary>
    Public Function NewProject(ByVal name As String, Optional ByVal overlay As Boolean = False) As EvroVel.TotalResults
        Dim m = MainWindow()
        Dim path As String = IO.Path.Combine(TempFolder(), name & ".xml")
        Run(Sub()
                m.CreateNewProject()
                Dim info = m.MdiChildren.OfType(Of EvroVel.BasicProjectData)().Last()
                info.ProjectNameTxt.Text = name
                info.ProjectNumberTxt.Text = "P-100"
                info.DesignerTxt.Text = "Tester"
                info.LanesComboBox.Text = "2"
                info.DesignPeriodTxt.Text = "20"
                ' Both choices are clicked, as a user may, so the Excess Fines menu follows the
                ' design type even after an earlier overlay project.
                info.OverlayRadio.Checked = True
                If Not overlay Then info.NewDesignRadio.Checked = True
                Answers.Enqueue(path)
                info.SaveData()
            End Sub)
        Return Child(Of EvroVel.TotalResults)("Workbook")
    End Function

    ''' <summary>Opens a saved workbook with File > Open Existing, answering the open dialog with the path.</summary>
    Public Function OpenExisting(ByVal path As String) As EvroVel.TotalResults
        Dim m = MainWindow()
        Answers.Enqueue(path)
        Run(Sub() m.OpenToolStripMenuItem.PerformClick())
        Return Child(Of EvroVel.TotalResults)("Workbook")
    End Function

    ''' <summary>A double-click on the first cell of a lookup row (the grid's CellDoubleClick), on the UI thread.</summary>
    Public Sub DoubleClickRow(ByVal spread As FarPoint.Win.Spread.FpSpread, ByVal row As Integer)
        Dim args = Activator.CreateInstance(GetType(FarPoint.Win.Spread.CellClickEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Object() {row, 0}, Nothing)
        Dim handlers = CType(GetType(FarPoint.Win.Spread.FpSpread).GetField("CellDoubleClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(spread), [Delegate])
        handlers.DynamicInvoke(spread, args)
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For
            Dim kind As String = f.GetType().Name
            If kind = "MessageBoxForm" Then
                Dim text As String = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Messages.Add(text)
                Dim buttons As Button() = f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                Dim wanted As String = If(Answers.Count > 0 AndAlso Not IO.Path.IsPathRooted(Answers.Peek()), Answers.Dequeue(), "")
                Dim pick As Button = buttons.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = wanted)
                If pick Is Nothing Then pick = buttons.FirstOrDefault(Function(b) b IsNot Nothing AndAlso (b.Text.Replace("&", "") = "OK" OrElse b.Text.Replace("&", "") = "Yes"))
                pick.PerformClick()
            ElseIf kind = "DialogForm" Then
                Dim owner As Object = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                Dim field = Function(name As String) owner.GetType().BaseType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
                If Answers.Count > 0 AndAlso IO.Path.IsPathRooted(Answers.Peek()) Then
                    CType(field("fileNameComboBox"), ComboBox).Text = Answers.Dequeue()
                    CType(field("openSaveButton"), Button).PerformClick()
                Else
                    CType(field("cancelButton"), Button).PerformClick()
                End If
            Else
                Messages.Add(f.Text)
                f.Close()
            End If
        Next
    End Sub

End Module
