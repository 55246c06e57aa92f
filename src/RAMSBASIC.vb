' Declares a Windows Forms window's controls and its shared state: labels, text boxes, list boxes,
' panels, buttons and one timer, along with public flags, string arrays and path strings. Other
' code can read and set these fields between event handlers. The constructor runs
' InitializeComponent. The Dispose override releases the components container before the base form
' disposes itself.
Option Explicit On
Imports System.IO.Ports
Imports System.Text
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RAMSBASIC
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose (disposing True), not during
        ' finalization; components stays Nothing when no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form and its child controls are released even
        ' when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls; Friend makes them
    ''' reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents LBLanfang As System.Windows.Forms.Label
    Friend WithEvents LBLRAMSunits As System.Windows.Forms.Label
    Friend WithEvents LBLende As System.Windows.Forms.Label
    Friend WithEvents LBLeinheit As System.Windows.Forms.Label
    Friend WithEvents LBLmw As System.Windows.Forms.Label
    Friend WithEvents LBLparam As System.Windows.Forms.Label
    Friend WithEvents LBLber3 As System.Windows.Forms.Label
    Friend WithEvents LBLber2 As System.Windows.Forms.Label
    Friend WithEvents KRU1 As System.Windows.Forms.TextBox
    Friend WithEvents Para2 As System.Windows.Forms.TextBox
    Friend WithEvents Einheit2 As System.Windows.Forms.TextBox
    Friend WithEvents KMW2 As System.Windows.Forms.TextBox
    Friend WithEvents MBE2 As System.Windows.Forms.TextBox
    Friend WithEvents MBA2 As System.Windows.Forms.TextBox
    Friend WithEvents KRU2 As System.Windows.Forms.TextBox
    Friend WithEvents Para1 As System.Windows.Forms.TextBox
    Friend WithEvents Einheit1 As System.Windows.Forms.TextBox
    Friend WithEvents KMW1 As System.Windows.Forms.TextBox
    Friend WithEvents MBE1 As System.Windows.Forms.TextBox
    Friend WithEvents MBA1 As System.Windows.Forms.TextBox
    Friend WithEvents Para3 As System.Windows.Forms.TextBox
    Friend WithEvents Einheit3 As System.Windows.Forms.TextBox
    Friend WithEvents KMW3 As System.Windows.Forms.TextBox
    Friend WithEvents MBE3 As System.Windows.Forms.TextBox
    Friend WithEvents MBA3 As System.Windows.Forms.TextBox
    Friend WithEvents KRU3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents LSTbedingung As System.Windows.Forms.ListBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents LSTmA As System.Windows.Forms.ListBox
    Friend WithEvents CBkorr3 As System.Windows.Forms.Button
    Friend WithEvents CBkorr2 As System.Windows.Forms.Button
    Friend WithEvents CBkorr1 As System.Windows.Forms.Button
    Friend WithEvents LBLfeuchtealarm As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers may touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TXTmessstelle As System.Windows.Forms.TextBox
    Friend WithEvents C1 As System.Windows.Forms.Button
    Friend WithEvents LBLmesswerte As System.Windows.Forms.Label
    Friend WithEvents LBLKALI As System.Windows.Forms.Label

    Public Zelle As DataGridViewCell
    ''' <summary>
    ''' Class-level Dim is Private, so Zeile and Spalte, both starting at 0, are visible only inside
    ''' this class.
    ''' </summary>
    Dim Zeile As Integer = 0
    Dim Spalte As Integer = 0

    Friend Eintrag As String = Nothing
    ''' <summary>
    ''' VB array bounds are upper bounds, so Prod(7) holds eight strings, indices 0 through 7.
    ''' </summary>
    Public Prod(7) As String
    Public Zykl As Boolean
    Public SPEZIAL As Boolean = False
    ''' <summary>
    ''' P(7, 19) holds 8 × 20 = 160 strings; P1(164) holds 165, indices 0 to 164.
    ''' </summary>
    Public P(7, 19) As String
    Public P1(164) As String
    Public KALIeins As Boolean = False
    Public n As Integer
    Public Quelle As String = ""

    Public Aufzeichnen As Boolean = False
    Public Aufzpfad As String = ""
    Public Aufzpfadneu As String = ""
    ''' <summary>
    ''' enc is Nothing until some code assigns an Encoding.
    ''' </summary>
    Public enc As Encoding
    Public Aufzende As Boolean

    Public Connected As Boolean = False
    Public Zeit As Boolean = False
    Public NEU As Boolean = False
    Public NEUfactory As Boolean = False

    Public SNrechts As Boolean = False
    Public COMnr As String
    ''' <summary>
    ''' Private, unlike the neighbouring Public flags, and False by default.
    ''' </summary>
    Dim COMnichtgefunden As Boolean = False

    Public SNnein As Boolean = False
    Public SNR As String

    'Aufzeichnung
    Dim Zyklauf As Integer 'Zählt die Zyklen während einer Zyklusphase
    Dim Nullpunkt As Integer 'Zeigt den Anfang des Messvorganges in der Zeitleiste

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
