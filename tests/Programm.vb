Imports System.IO
Imports System.Reflection
<Assembly: Apartment(System.Threading.ApartmentState.STA)>

''' <summary>
''' Starts the program as its entry does (My.MyApplication creates MDIRAMS, which is shown and
''' loads), in a fresh start folder, against a fresh stand-in sensor on a socat pty pair.
''' </summary>
Public Module Programm
    Public Ordner As String
    Public Werte As String
    ''' <summary>The frames the stand-in received, as it prints them (hex bytes).</summary>
    Public Empfangen As List(Of String)
    Private Prozesse As New List(Of Process)
    Public ReadOnly Bin As String = Path.GetDirectoryName(GetType(Programm).Assembly.Location)

    ''' <summary>Starts the stand-in (processor, serial letters, serial number) and the program.</summary>
    Public Function Starten(ParamArray Sensor() As String) As MDIRAMS
        Vorbereiten(Sensor)
        Return Hauptfenster()
    End Function

    ''' <summary>The start folder and the stand-in, without the program.</summary>
    Public Sub Vorbereiten(ParamArray Sensor() As String)
        Beenden()
        Ordner = Path.Combine(Path.GetTempPath(), "rams-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Ordner, "c:/RAMS_Projekte/Factory"))
        For Each f In Directory.GetFiles(Bin, "RAMS-*")
            File.Copy(f, Path.Combine(Ordner, Path.GetFileName(f)))
        Next
        Werte = Path.Combine(Ordner, "werte.txt")
        File.Copy(Path.Combine(Bin, "werte.txt"), Werte)
        Dim Tty As String = Path.Combine(Ordner, "tty")
        Starte("socat", String.Format("pty,raw,echo=0,link={0}RAMS pty,raw,echo=0,link={0}DEV", Tty))
        Warten(Function() File.Exists(Tty & "RAMS") And File.Exists(Tty & "DEV"))
        Dim Geraet As Process = Starte("mono", String.Join(" ", {Path.Combine(Bin, "RAMSstandin.exe"), Tty & "DEV", Werte}.Concat(Sensor)))
        Dim Liste As New List(Of String)
        AddHandler Geraet.OutputDataReceived, Sub(s, e)
                                                  If e.Data IsNot Nothing Then SyncLock Liste : Liste.Add(e.Data) : End SyncLock
                                              End Sub
        Geraet.BeginOutputReadLine()
        Warten(Function() Liste.Count > 0)
        Liste.Clear()
        Empfangen = Liste
        File.WriteAllText(Path.Combine(Ordner, "COM-nr.txt"), Tty & "RAMS" & vbLf)
        Environment.CurrentDirectory = Ordner
    End Sub

    ''' <summary>Creates the main form through the program's entry and shows it.</summary>
    Public Function Hauptfenster() As MDIRAMS
        Dim App As New WindowsApplication1.My.MyApplication()
        App.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, Nothing)
        Dim Haupt As MDIRAMS = App.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(App)
        Haupt.Show()
        Application.DoEvents()
        Return Haupt
    End Function

    Private Function Starte(ByVal Datei As String, ByVal Argumente As String) As Process
        Dim p As Process = Process.Start(New ProcessStartInfo(Datei, Argumente) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Prozesse.Add(p)
        Return p
    End Function

    ''' <summary>Disposes the program's forms and stops the stand-in (unless Geraet is False).</summary>
    Public Sub Beenden(Optional ByVal Geraet As Boolean = True)
        Dim Formen As Object = WindowsApplication1.My.MyProject.Forms
        For Each p As PropertyInfo In Formen.GetType().GetProperties()
            Dim Feld As FieldInfo = Formen.GetType().GetField("m_" & p.Name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If Feld IsNot Nothing AndAlso Feld.GetValue(Formen) IsNot Nothing Then p.SetValue(Formen, Nothing)
        Next
        If Not Geraet Then Return
        For Each p As Process In Prozesse
            Try
                p.Kill()
            Catch ex As Exception ' it ended meanwhile
            End Try
            p.WaitForExit()
        Next
        Prozesse.Clear()
    End Sub

    ''' <summary>What a window manager does when a top-level window gets the focus (Xvfb has none).</summary>
    Public Sub Aktivieren(ByVal Fenster As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Fenster, {EventArgs.Empty})
    End Sub

    ''' <summary>Sets one value of the stand-in's values file (NR, RR, ..., temp, hum, light).</summary>
    Public Sub Setzen(ByVal Name As String, ByVal Wert As Integer)
        Dim Zeilen = File.ReadAllLines(Werte).Select(Function(z) If(z.StartsWith(Name & "="), Name & "=" & Wert, z))
        File.WriteAllLines(Werte, Zeilen)
    End Sub

    ''' <summary>A click of the user on a control that is not a button.</summary>
    Public Sub Klicken(ByVal Ziel As Control, Optional ByVal Methode As String = "OnClick")
        GetType(Control).GetMethod(Methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ziel, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the program's messages run until the condition holds (Sekunden at most).</summary>
    Public Sub Warten(ByVal Bedingung As Func(Of Boolean), Optional ByVal Sekunden As Integer = 10)
        Dim Ende As Date = Now.AddSeconds(Sekunden)
        While Not Bedingung() And Now < Ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub
End Module

''' <summary>
''' Answers the program's dialogs while it waits in them: a message box gets the next DialogResult
''' of the queue if one is next (else its first button is clicked), an InputBox or a file dialog the
''' next String (Nothing cancels it). Every text shown is kept in Texte (a file dialog's filter).
''' </summary>
Public Class Dialoge
    Implements IDisposable
    Public ReadOnly Texte As New List(Of String)
    Private ReadOnly Antworten As New Queue(Of Object)
    Private WithEvents Uhr As New Timer With {.Interval = 100}
    Const Privat As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Public Sub New(ParamArray Antwort() As Object)
        For Each a In Antwort
            Antworten.Enqueue(a)
        Next
        Uhr.Start()
    End Sub

    Private Sub Uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Uhr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If f.GetType().Name = "MessageBoxForm" And f.Visible Then
                Texte.Add(f.GetType().GetField("msgbox_text", Privat).GetValue(f))
                If Antworten.Count > 0 AndAlso TypeOf Antworten.Peek() Is DialogResult Then
                    f.DialogResult = Antworten.Dequeue()
                Else
                    CType(f.GetType().GetField("buttons", Privat).GetValue(f), Button())(0).PerformClick()
                End If
            ElseIf f.GetType().Name = "DialogForm" And f.Visible Then
                Dim Dialog As FileDialog = f.GetType().GetFields(Privat Or BindingFlags.Public).Select(Function(x) x.GetValue(f)).OfType(Of FileDialog).First()
                Texte.Add(Dialog.Filter)
                Dim a As Object = If(Antworten.Count > 0, Antworten.Dequeue(), Nothing)
                If a IsNot Nothing Then GetType(FileDialog).GetField("fileNameComboBox", Privat).GetValue(Dialog).Text = a
                CType(GetType(FileDialog).GetField(If(a Is Nothing, "cancelButton", "openSaveButton"), Privat).GetValue(Dialog), Button).PerformClick()
            ElseIf f.GetType() Is GetType(Form) And f.Visible Then
                Texte.Add(String.Join(vbLf, f.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                Dim a As Object = If(Antworten.Count > 0, Antworten.Dequeue(), Nothing)
                If a Is Nothing Then
                    f.DialogResult = DialogResult.Cancel
                Else
                    f.Controls.OfType(Of TextBox).First().Text = a
                    f.DialogResult = DialogResult.OK
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Uhr.Dispose()
    End Sub
End Class

''' <summary>The program's default form instances, as its own code names them.</summary>
Public Module Formen
    Function Bez(ByVal n As Integer) As String
        Return MDIRAMS().Bez(n)
    End Function
    Function MDIRAMS() As WindowsApplication1.MDIRAMS
        Return WindowsApplication1.My.MyProject.Forms.MDIRAMS
    End Function
    ReadOnly Property RAMSBASIC As WindowsApplication1.RAMSBASIC
        Get
            Return WindowsApplication1.My.MyProject.Forms.RAMSBASIC
        End Get
    End Property
    ''' <summary>Any of the program's forms by its name (FRMkali1, FRMKALIkor2, ...).</summary>
    Function Formular(ByVal Name As String) As Form
        Return CallByName(WindowsApplication1.My.MyProject.Forms, Name, CallType.Get)
    End Function
    ReadOnly Property FRMAufz As WindowsApplication1.FRMAufz
        Get
            Return WindowsApplication1.My.MyProject.Forms.FRMAufz
        End Get
    End Property
End Module

''' <summary>A test class whose tests start the program: each ends with its forms and stand-in gone.</summary>
Public MustInherit Class MitProgramm
    <TearDown> Public Sub Aufraeumen()
        Programm.Beenden()
    End Sub
End Class
