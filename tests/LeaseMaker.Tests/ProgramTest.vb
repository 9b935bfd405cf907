Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Each test starts with a new data folder (an empty database and InsertFields.dat), named by the
''' DataLocation registry value as the program keeps it, and answers the dialogs the program opens.
''' </summary>
Public MustInherit Class ProgramTest
    Protected Data As String
    Private started As Date
    Private oldLocation As Object
    Protected Shared ReadOnly Here As String = AppDomain.CurrentDomain.BaseDirectory

    <SetUp>
    Public Sub MakeDataFolder()
        started = Now
        Data = Path.Combine(Path.GetTempPath(), "lm-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Data)
        File.Copy(Path.Combine(Here, "Documents", "InsertFields.dat"), Path.Combine(Data, "InsertFields.dat"))
        Sql(File.ReadAllText(Path.Combine(Here, "LeaseLetters.sql")))
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DORLELIA\LeaseMaker\Options")
        oldLocation = key.GetValue("DataLocation")
        key.SetValue("DataLocation", Data)
        Dialogs.Start()
    End Sub

    ''' <summary>
    ''' Runs SQL on the test's database, as another program working on it would.
    ''' </summary>
    Protected Sub Sql(ByVal text As String)
        Dim info As New ProcessStartInfo("sqlite3", """" & Path.Combine(Data, "LeaseLetters.mdb") & """")
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        Using p As Process = Process.Start(info)
            p.StandardInput.Write(text)
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
    End Sub

    <TearDown>
    Public Sub CloseProgram()
        Dialogs.Stop()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Dispose()
        Next
        ' The default form instances start afresh in the next test, as in a new run of the program.
        Dim forms As Object = LeaseMaker.My.MyProject.Forms
        For Each p As PropertyInfo In forms.GetType().GetProperties().Where(Function(x) x.PropertyType.IsSubclassOf(GetType(Form)))
            p.SetValue(forms, Nothing, Nothing)
        Next
        Try
            Main.CN.Close()
        Catch
        End Try
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DORLELIA\LeaseMaker\Options")
        If oldLocation Is Nothing Then key.DeleteValue("DataLocation", False) Else key.SetValue("DataLocation", oldLocation)
        Directory.Delete(Data, True)
        Assert.That(Dialogs.Unexpected, [Is].Empty, "dialogs that no test answered, or answers that failed")
    End Sub

    ''' <summary>
    ''' Starts the program as LeaseMaker.exe does: its main window, shown and activated.
    ''' </summary>
    Protected Function Start() As frmMain
        Dim f As frmMain = LeaseMaker.My.MyProject.Forms.frmMain
        f.Show()
        Activate(f)
        Return f
    End Function

    ''' <summary>
    ''' Raises a form's Activated event, as the window manager does when the form comes to the top.
    ''' </summary>
    Protected Shared Sub Activate(ByVal f As Form)
        Application.DoEvents()
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Raises a form's Deactivate event, as the window manager does when another window comes to
    ''' the top.
    ''' </summary>
    Protected Shared Sub Deactivate(ByVal f As Form)
        GetType(Form).GetMethod("OnDeactivate", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Does work in a message loop, as LeaseMaker.exe runs its main window, and fails if the loop
    ''' ends of itself, as the program would.
    ''' </summary>
    Protected Shared Sub InMessageLoop(ByVal work As Action)
        Dim failure As Exception = Nothing
        Dim lasted As Boolean = False
        Dim context As New ApplicationContext
        Dim later As New Timer With {.Interval = 1000}
        AddHandler later.Tick, Sub()
                                   later.Stop()
                                   lasted = True
                                   context.ExitThread()
                               End Sub
        LeaseMaker.My.MyProject.Forms.frmMain.BeginInvoke(Sub()
                                                               Try
                                                                   work()
                                                               Catch ex As Exception
                                                                   failure = ex
                                                               End Try
                                                               later.Start()
                                                           End Sub)
        Application.Run(context)
        later.Dispose()
        If failure IsNot Nothing Then Throw failure
        Assert.That(lasted, [Is].True, "the program's message loop ended")
    End Sub

    ''' <summary>
    ''' Opens Files > Manage Documents, hands the window to work, then closes it.
    ''' </summary>
    Protected Shared Sub ManageDocuments(ByVal work As Action(Of frmDocuments))
        Dialogs.Next(Sub(f)
                         Dim docs As frmDocuments = f
                         Activate(docs)
                         work(docs)
                         docs.btnClose.PerformClick()
                     End Sub)
        LeaseMaker.My.MyProject.Forms.frmMain.itmDocuments.PerformClick()
    End Sub

    Protected Shared Sub ChooseRow(ByVal grid As DataGridView, ByVal column As Integer, ByVal text As String)
        grid.ClearSelection()
        grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = text).Selected = True
    End Sub

    ''' <summary>
    ''' The text of the PDFs that the printer stand-in made since the test began, in the order
    ''' printed, once count of them have landed.
    ''' </summary>
    Protected Function Printed(ByVal count As Integer) As String()
        Return PrintedFiles(count).Select(Function(f) pdfText(f, "-layout")).ToArray()
    End Function

    ''' <summary>
    ''' A printed word and its box on its page (counted from 1), in points from the top left corner.
    ''' </summary>
    Protected Class Word
        Public Text As String
        Public Page As Integer
        Public Box, PageBox As RectangleF
    End Class

    ''' <summary>
    ''' The words of each PDF that Printed would read, with the places where they land.
    ''' </summary>
    Protected Function PrintedWords(ByVal count As Integer) As List(Of Word)()
        Dim number As New Text.RegularExpressions.Regex("[\d.]+")
        Return PrintedFiles(count).Select(Function(f)
                                              Dim words As New List(Of Word)
                                              Dim page As Integer = 0
                                              Dim pageBox As RectangleF
                                              For Each line As String In pdfText(f, "-bbox").Split(ChrW(10))
                                                  Dim n() As Single = number.Matches(line).Cast(Of Text.RegularExpressions.Match).Select(Function(m) CSng(Val(m.Value))).ToArray()
                                                  If line.Contains("<page ") Then
                                                      page += 1
                                                      pageBox = New RectangleF(0, 0, n(0), n(1))
                                                  ElseIf line.Contains("<word ") Then
                                                      words.Add(New Word With {.Page = page, .PageBox = pageBox, .Box = RectangleF.FromLTRB(n(0), n(1), n(2), n(3)),
                                                                               .Text = Net.WebUtility.HtmlDecode(line.Substring(line.IndexOf(">") + 1).Replace("</word>", "").Trim()).Replace(ChrW(&HFB01), "fi").Replace(ChrW(&HFB02), "fl")})
                                                  End If
                                              Next
                                              Return words
                                          End Function).ToArray()
    End Function

    Protected Function PrintedFiles(ByVal count As Integer) As String()
        Dim pdf As New DirectoryInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF"))
        Dim files() As FileInfo = {}
        For i As Integer = 0 To 120
            Threading.Thread.Sleep(IIf(files.Length >= count, 1500, 250))
            If pdf.Exists Then files = pdf.GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= started).OrderBy(Function(f) f.Name.Length).ThenBy(Function(f) f.Name).ToArray()
            If files.Length >= count AndAlso i > 0 Then Exit For
        Next
        Return files.Select(Function(f) f.FullName).ToArray()
    End Function

    Private Shared Function pdfText(ByVal file As String, ByVal mode As String) As String
        Dim info As New ProcessStartInfo("pdftotext", mode & " """ & file & """ -")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using p As Process = Process.Start(info)
            Dim s As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s
        End Using
    End Function

    Protected Shared Sub Choose(ByVal list As ListBox, ByVal text As String)
        For i As Integer = 0 To list.Items.Count - 1
            If list.GetItemText(list.Items(i)) = text Then
                list.SelectedIndex = i
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, New Object() {EventArgs.Empty})
                Return
            End If
        Next
        Assert.Fail(text & " is not in " & list.Name)
    End Sub

    Protected Shared Function Texts(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(o) list.GetItemText(o)).ToArray()
    End Function

    Protected Shared Function All(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(c)
            found.AddRange(All(Of T)(c))
        Next
        Return found
    End Function

    Protected Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).First(), T)
    End Function
End Class

''' <summary>
''' Answers the program's modal dialogs in the order they open: each answer is handed the topmost
''' modal form. A dialog that no answer waits for is closed after a few seconds and noted.
''' </summary>
Public Class Dialogs
    Private Shared WithEvents timer As New Timer With {.Interval = 50}
    Private Shared answers As New Queue(Of Action(Of Form))
    Private Shared idle As Integer
    Private Shared pending As Boolean
    Public Shared Messages As New List(Of String)
    Public Shared Unexpected As New List(Of String)

    Public Shared Sub Start()
        answers.Clear()
        pending = False
        Messages.Clear()
        Unexpected.Clear()
        timer.Start()
    End Sub

    Public Shared Sub [Stop]()
        timer.Stop()
    End Sub

    Public Shared Sub [Next](ByVal answer As Action(Of Form))
        answers.Enqueue(answer)
    End Sub

    ''' <summary>
    ''' Clicks the button of that caption in the next dialog (a message box's text is kept in
    ''' Messages).
    ''' </summary>
    Public Shared Sub Answer(ByVal caption As String)
        [Next](Sub(f) Click(f, caption))
    End Sub

    Public Shared Sub Click(ByVal parent As Control, ByVal caption As String)
        Dim b As Button = findButton(parent, caption)
        If b Is Nothing Then Throw New ArgumentException("No button " & caption & " in " & parent.Text)
        b.PerformClick()
    End Sub

    Private Shared Function findButton(ByVal parent As Control, ByVal caption As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = caption Then Return c
            Dim inner As Button = findButton(c, caption)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Private Shared Sub tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then top = f
        Next
        If top Is Nothing Then
            idle = 0
            Return
        End If
        Dim text As FieldInfo = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If answers.Count = 0 Then
            idle += 1
            If idle > 100 Then
                idle = 0
                Unexpected.Add(top.Text & ": " & If(text Is Nothing, "", text.GetValue(top)))
                top.Close()
            End If
            Return
        End If
        If pending Then Return
        ' Mono's Close ignores a dialog while the window manager still has a modal form under it
        ' active, so an answer waits until its dialog is active.
        Dim active As Form = Form.ActiveForm
        If active IsNot Nothing AndAlso active IsNot top AndAlso active.Modal AndAlso idle < 100 Then
            idle += 1
            Return
        End If
        idle = 0
        If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(top)))
        ' Posted rather than run here, so that ticks go on while the answer opens dialogs of its own.
        Dim answer As Action(Of Form) = answers.Dequeue()
        pending = True
        top.BeginInvoke(Sub()
                            pending = False
                            Try
                                answer(top)
                            Catch ex As Exception
                                ' A failed answer is noted and its dialog closed, so the test goes on to fail.
                                Unexpected.Add(top.Text & ": " & ex.ToString())
                                top.Close()
                            End Try
                        End Sub)
    End Sub
End Class
