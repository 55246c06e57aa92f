' Designer-generated partial form class. It declares the controls the form shows: text boxes
' ST1–ST6, labels L1–L16, text boxes STP0–STP16, a curve and a threshold box, and OK and back
' buttons. Panels hold radio-button pairs, a combo box and factor and minus inputs. It also holds
' public Byte fields and releases its component container when disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRMkali1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses anywhere in the partial class bind to
    ''' their events. Friend access lets other code in the same assembly reach them directly.
    ''' </summary>
    Friend WithEvents ST6 As System.Windows.Forms.TextBox
    Friend WithEvents ST5 As System.Windows.Forms.TextBox
    Friend WithEvents ST4 As System.Windows.Forms.TextBox
    Friend WithEvents ST3 As System.Windows.Forms.TextBox
    Friend WithEvents ST2 As System.Windows.Forms.TextBox
    Friend WithEvents ST1 As System.Windows.Forms.TextBox
    Friend WithEvents L16 As System.Windows.Forms.Label
    Friend WithEvents L15 As System.Windows.Forms.Label
    Friend WithEvents L14 As System.Windows.Forms.Label
    Friend WithEvents L13 As System.Windows.Forms.Label
    Friend WithEvents L12 As System.Windows.Forms.Label
    Friend WithEvents L11 As System.Windows.Forms.Label
    Friend WithEvents L10 As System.Windows.Forms.Label
    Friend WithEvents L9 As System.Windows.Forms.Label
    Friend WithEvents L8 As System.Windows.Forms.Label
    Friend WithEvents L7 As System.Windows.Forms.Label
    Friend WithEvents L6 As System.Windows.Forms.Label
    Friend WithEvents L5 As System.Windows.Forms.Label
    Friend WithEvents L4 As System.Windows.Forms.Label
    Friend WithEvents L3 As System.Windows.Forms.Label
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents TXTgrenzwert As System.Windows.Forms.TextBox
    Friend WithEvents CBback As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TXTkurve As System.Windows.Forms.TextBox
    Friend WithEvents CBok As System.Windows.Forms.Button
    Friend WithEvents LBLvonparameter As System.Windows.Forms.Label
    ''' <summary>
    ''' This set runs from STP0 to STP16, so it has 17 boxes and starts at zero, unlike the ST and L
    ''' sets, which start at one.
    ''' </summary>
    Friend WithEvents STP0 As System.Windows.Forms.TextBox
    Friend WithEvents STP16 As System.Windows.Forms.TextBox
    Friend WithEvents STP15 As System.Windows.Forms.TextBox
    Friend WithEvents STP14 As System.Windows.Forms.TextBox
    Friend WithEvents STP13 As System.Windows.Forms.TextBox
    Friend WithEvents STP12 As System.Windows.Forms.TextBox
    Friend WithEvents STP11 As System.Windows.Forms.TextBox
    Friend WithEvents STP10 As System.Windows.Forms.TextBox
    Friend WithEvents STP9 As System.Windows.Forms.TextBox
    Friend WithEvents STP8 As System.Windows.Forms.TextBox
    Friend WithEvents STP7 As System.Windows.Forms.TextBox
    Friend WithEvents STP6 As System.Windows.Forms.TextBox
    Friend WithEvents STP5 As System.Windows.Forms.TextBox
    Friend WithEvents STP4 As System.Windows.Forms.TextBox
    Friend WithEvents STP3 As System.Windows.Forms.TextBox
    Friend WithEvents STP2 As System.Windows.Forms.TextBox
    Friend WithEvents STP1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Radio buttons sharing one container are mutually exclusive in Windows Forms. Putting
    ''' RBlin/RBgk and RBadd/RBsub in separate panels lets each pair keep its own selection.
    ''' </summary>
    Friend WithEvents Pwie As System.Windows.Forms.Panel
    Friend WithEvents RBlin As System.Windows.Forms.RadioButton
    Friend WithEvents RBgk As System.Windows.Forms.RadioButton
    Friend WithEvents LBLwie As System.Windows.Forms.Label
    Friend WithEvents Plinpara As System.Windows.Forms.Panel
    Friend WithEvents CBlinpara As System.Windows.Forms.ComboBox
    Friend WithEvents LBLlinpara As System.Windows.Forms.Label
    Friend WithEvents Paddsub As System.Windows.Forms.Panel
    Friend WithEvents RBsub As System.Windows.Forms.RadioButton
    Friend WithEvents RBadd As System.Windows.Forms.RadioButton
    Friend WithEvents LBLkorr As System.Windows.Forms.Label
    Friend WithEvents Pfaktor As System.Windows.Forms.Panel
    Friend WithEvents TXTfaktor As System.Windows.Forms.TextBox
    Friend WithEvents LBLfaktor As System.Windows.Forms.Label
    Friend WithEvents Psub As System.Windows.Forms.Panel
    Friend WithEvents TXTminus As System.Windows.Forms.TextBox
    Friend WithEvents LBLminus As System.Windows.Forms.Label

    ''' <summary>
    ''' These fields are public, so any code holding the form instance can set them before or after
    ''' showing it. A Byte holds 0–255, and under VB's default overflow checking, assigning 256
    ''' throws OverflowException.
    ''' </summary>
    Public Byte3 As Byte
    Public Byte4 As Byte
    Public Byte5 As Byte
    Public Byte6 As Byte
    Public Byte7 As Byte
    Public Byte8 As Byte
    Public Bytekali1 As Byte

    ''' <summary>
    ''' The constructor runs InitializeComponent before any other code touches the Friend control
    ''' fields, which otherwise stay Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from finalization, where managed objects must
        ' not be touched. The Nothing check covers forms whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not components existed, so the form's own window resources
        ' are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
