Imports System.Reflection
Imports SolidWorks.Interop.sldworks
Imports TPicMan

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the message boxes and dialogs that open while an action runs, in turn, and records
''' their texts (a message box's message, a dialog's title). A box or dialog with no answer left is
''' closed with Cancel.
''' </summary>
Public Class Boxes
    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly moAnswers As New Queue(Of Action(Of Form))
    Private ReadOnly moSeenAt As New Dictionary(Of Form, Date)
    Friend Shared Running As Boolean

    Public Shared Function Run(ByVal Act As Action, ByVal ParamArray Answers() As Action(Of Form)) As List(Of String)
        Dim oBoxes As New Boxes
        For Each a In Answers
            oBoxes.moAnswers.Enqueue(a)
        Next
        Using oTimer As New Timer With {.Interval = 50}
            AddHandler oTimer.Tick, AddressOf oBoxes.Tick
            oTimer.Start()
            Running = True
            Try
                Act()
            Finally
                Running = False
            End Try
        End Using
        Return oBoxes.Texts
    End Function

    ''' <summary>An answer that closes a message box or dialog with that result.</summary>
    Public Shared Function Press(ByVal Result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = Result
    End Function

    ''' <summary>An answer that types a file name into a file dialog and accepts it.</summary>
    Public Shared Function ChooseFile(ByVal FileName As String) As Action(Of Form)
        Return Sub(f)
                   Dim oAll As New List(Of Control)
                   Dim oAdd As Action(Of Control) = Nothing
                   oAdd = Sub(c)
                              oAll.Add(c)
                              For Each x As Control In c.Controls
                                  oAdd(x)
                              Next
                          End Sub
                   oAdd(f)
                   oAll.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Runs an answer; one that fails is recorded and its form closed.</summary>
    Private Sub Answer(ByVal f As Form, ByVal oAnswer As Action(Of Form))
        Try
            oAnswer(f)
        Catch ex As Exception
            Texts.Add("answer failed: " & ex.ToString())
            f.DialogResult = DialogResult.Cancel
        End Try
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible OrElse moSeenAt.ContainsKey(f) Then Continue For
            moSeenAt(f) = Date.Now
            ' A file dialog shows the same form at its next use, so a form is forgotten when it hides.
            AddHandler f.VisibleChanged, Sub() If Not f.Visible Then moSeenAt.Remove(f)
            Dim oText As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Texts.Add(If(oText Is Nothing, f.Text, CStr(oText.GetValue(f))))
            Dim oAnswer As Action(Of Form) = If(moAnswers.Count > 0, moAnswers.Dequeue(), Press(DialogResult.Cancel))
            f.BeginInvoke(New Action(Sub() Answer(f, oAnswer)))
        Next
        ' A box or dialog still open long after its answer is closed, so that a test never hangs.
        For Each f In moSeenAt.Keys.Where(Function(x) x.Visible).ToList()
            If (Date.Now - moSeenAt(f)).TotalSeconds > 10 Then f.DialogResult = DialogResult.Cancel
        Next
    End Sub
End Class

''' <summary>
''' The stand-in host with PhotoWorks, documents of the test's making in a folder of its own, and
''' the add-in joined to the host the way ConnectToSW does once the licence check has passed.
''' </summary>
Public Class Rig
    Public ReadOnly Host As New SldWorks
    Public ReadOnly AddIn As New SwAddin
    Public ReadOnly Folder As String

    Public Sub New(Optional ByVal Language As String = "english", Optional ByVal Revision As String = "16.0.0", Optional ByVal PhotoWorks As Boolean = True)
        TPicMan.My.MySettings.Default.Reset()
        Host.Language = Language
        Host.RevisionNumber = Revision
        If PhotoWorks Then Host.PhotoWorks = New Global.PhotoWorks.PhotoWorks(Host)
        Folder = Path.Combine(Path.GetTempPath(), "tpicman-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
    End Sub

    ''' <summary>A rig connected, with the part Bracket open.</summary>
    Public Shared Function WithPart() As Rig
        Dim r As New Rig()
        r.Connect()
        r.OpenPart()
        Return r
    End Function

    ''' <summary>The folder, or a file in it, as the host reports paths: with backslashes.</summary>
    Public Function WinPath(Optional ByVal Name As String = "") As String
        Return Path.Combine(Folder, Name).TrimEnd("/"c).Replace("/", "\")
    End Function

    Public Function OpenPart(Optional ByVal Name As String = "Bracket.SLDPRT") As PartDoc
        Dim oDoc As New PartDoc(Name, WinPath(Name))
        Host.Open(oDoc)
        Return oDoc
    End Function

    ''' <summary>What ConnectToSW does after the licence check, up to the splash screen's close.</summary>
    Public Function Connect() As Boolean
        Dim t As Type = GetType(SwAddin)
        t.GetProperty("moSWApp", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(AddIn, Host)
        t.GetField("miSWCookie", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(AddIn, 1)
        AddIn.setLanguage()
        If Not AddIn.GetPhotoWorksState() Then Return False
        Dim oSplash As New frmSplashScreen
        oSplash.Show()
        Host.SetAddinCallbackInfo(0, AddIn, 1)
        CommonFunctions.SWXVersionCheck(Host)
        t.GetField("moAssembly", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(AddIn, t.Assembly)
        AddIn.CustomUI()
        AddIn.GetModelDoc()
        If Host.ActiveDoc IsNot Nothing Then AddIn.RefreshPathAndModelName()
        oSplash.Close()
        Return True
    End Function

    ''' <summary>Calls a command by the callback name that CustomUI registered, as the host does.</summary>
    Public Sub Click(ByVal Callback As String)
        Dim sName As String = Item(Callback).Callback
        If Boxes.Running Then
            Host.RunCommand(sName)
        Else
            Assert.Empty(Boxes.Run(Sub() Host.RunCommand(sName)))
        End If
    End Sub

    Public Function State(ByVal Callback As String) As Integer
        Return Host.EnableState(Item(Callback).EnableMethod)
    End Function

    ''' <summary>The item that CustomUI registered with that callback.</summary>
    Private Function Item(ByVal Callback As String) As CommandItem
        Return Host.CommandManager.Groups(0).Items.First(Function(i) i.Callback = Callback)
    End Function

    Public Function LogLines() As String()
        Return File.ReadAllLines(Path.Combine(Folder, "Bracket.csv"))
    End Function

    ''' <summary>
    ''' Writes an executable file that, when opened, records its own path in the file "opened": Mono's
    ''' Process.Start runs a file that can be run, so this shows which file the add-in opened.
    ''' </summary>
    Public Sub WriteOpener(ByVal FullPath As String)
        File.WriteAllText(FullPath, "#!/bin/sh" & vbLf & "echo ""$0"" > '" & Path.Combine(Folder, "opened") & "'" & vbLf)
        Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("chmod", "+x """ & FullPath & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Public Function Opened() As String
        For i As Integer = 1 To 50
            If File.Exists(Path.Combine(Folder, "opened")) Then Return File.ReadAllText(Path.Combine(Folder, "opened")).Trim()
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function
End Class
