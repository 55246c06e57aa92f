Imports System.IO
Imports System.Reflection

''' <summary>The Info menu: version window, homepage, manual as PDF and as program.</summary>
Public Class InfoTests
    Inherits MitProgramm

    <Test> Public Sub VersionZeigtNameUndVersionDerAssembly()
        Dim Haupt = Programm.Starten()
        Haupt.Mversion.PerformClick()
        ' My.Forms returns the default instance, which the test expects Mversion to have filled.
        Dim Info = WindowsApplication1.My.MyProject.Forms.FRMinfo
        Programm.Aktivieren(Info)
        ' The expected name and version are taken from the assembly holding MDIRAMS, so the test
        ' follows version changes.
        Dim Name = GetType(WindowsApplication1.MDIRAMS).Assembly.GetName()
        Assert.That({Info.LBLpn.Text, Info.LBLpv.Text}, [Is].EqualTo({Name.Name, Name.Version.ToString()}))
        Info.CBclose.PerformClick()
        Assert.That(Info.Visible, [Is].False)
    End Sub

    <Test> Public Sub HomepageOeffnetMitDerAdresseDesHerstellers()
        Programm.Starten()
        Dim Info = WindowsApplication1.My.MyProject.Forms.FRMinfo
        Info.Show()
        ' LinkLabel has no public way to raise LinkClicked, so its protected OnLinkClicked is
        ' invoked by reflection with the first link, as a real click would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Info.LinkLabel1, {New LinkLabelLinkClickedEventArgs(Info.LinkLabel1.Links(0))})
        Dim Seite = WindowsApplication1.My.MyProject.Forms.FRMhomepage
        Assert.That(Seite.Visible, [Is].True)
        Assert.That(Info.INurl, [Is].EqualTo("musterfirma.example/pro"))
    End Sub

    ''' <summary>
    ''' Mono cannot hand a document to a viewer: for a file that is there it reports "Access denied",
    ''' for a missing one that it cannot find the file. The English manual is removed to tell them apart.
    ''' </summary>
    <Test> Public Sub HandbuchAlsPdfNachSprache()
        Dim Haupt = Programm.Starten()
        ' Both manuals must exist before the English one is deleted from the working directory.
        Assert.That(File.Exists("RAMS-7-BA-de.pdf") And File.Exists("RAMS-7-BA-en.pdf"), [Is].True)
        File.Delete("RAMS-7-BA-en.pdf")
        Dim Fehler As New List(Of String)
        ' Each language is selected before the PDF item is clicked. Only clicks that throw a
        ' Win32Exception add a message, so Fehler(0) belongs to German only if that click throws.
        For Each Sprache In {Haupt.Mde, Haupt.Men, Haupt.Mfr, Haupt.Mne}
            Sprache.PerformClick()
            Try
                Haupt.AlsPDFToolStripMenuItem.PerformClick()
            Catch ex As System.ComponentModel.Win32Exception
                Fehler.Add(ex.Message)
            End Try
        Next
        Assert.That(Fehler(0), [Is].Not.Contains("find"), "German finds its manual")
        Assert.That(Fehler.Skip(1), [Is].All.Contains("find"), "the others ask for the English one")
    End Sub

    <Test> Public Sub HandbuchAlsProgrammStartetRAMSsetup()
        Dim Haupt = Programm.Starten()
        ' IDs taken before the click let the wait ignore mono processes that were already running.
        Dim Vorher = Process.GetProcesses().Select(Function(p) p.Id).ToList()
        Haupt.AlsProgrammToolStripMenuItem.PerformClick()
        Dim Neu As Process = Nothing
        Programm.Warten(Function()
                            ' The command line is read from /proc, which exists on Linux. A
                            ' process counts only if it is new, is named mono or mono-sgen, and
                            ' was started with ramssetup\RAMSsetup.exe.
                            Neu = Process.GetProcessesByName("mono").Concat(Process.GetProcessesByName("mono-sgen")).FirstOrDefault(
                                Function(p) Not Vorher.Contains(p.Id) AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("ramssetup\RAMSsetup.exe"))
                            Return Neu IsNot Nothing
                        End Function)
        Assert.That(Neu, [Is].Not.Null)
        ' The process is killed so that the started program does not outlive the test.
        Neu.Kill()
    End Sub
End Class
