' A designer-generated partial class for a Windows Form that declares its controls: panels,
' labels, text boxes, combo boxes and radio buttons. It also declares seven public Byte fields
' that other code reads and writes directly. The constructor calls InitializeComponent, and
' Dispose frees the components container before handing off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRMKALI3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, any Handles clause that names one of them
    ''' stays attached to whatever control the field currently holds. Reassigning a field moves
    ''' those event subscriptions to the new instance.
    ''' </summary>
    Friend WithEvents CBschreiben As System.Windows.Forms.Button
    Friend WithEvents Pfestwert As System.Windows.Forms.Panel
    Friend WithEvents TXTfestwert As System.Windows.Forms.TextBox
    Friend WithEvents CBuebernahmeparameter As System.Windows.Forms.ComboBox
    Friend WithEvents LBLfestwert As System.Windows.Forms.Label
    Friend WithEvents Pgrenzwert As System.Windows.Forms.Panel
    Friend WithEvents LBLvonparameter As System.Windows.Forms.Label
    Friend WithEvents TXTgrenzwert As System.Windows.Forms.TextBox
    Friend WithEvents CBvonparameter As System.Windows.Forms.ComboBox
    Friend WithEvents LBGrenzwert As System.Windows.Forms.Label
    Friend WithEvents Pbei As System.Windows.Forms.Panel
    Friend WithEvents LBLdesgrenzwertes As System.Windows.Forms.Label
    Friend WithEvents RBunterschreiten As System.Windows.Forms.RadioButton
    Friend WithEvents RBueberschreiten As System.Windows.Forms.RadioButton
    Friend WithEvents LBLbei As System.Windows.Forms.Label
    Friend WithEvents Puebernahme As System.Windows.Forms.Panel
    Friend WithEvents RBparameter As System.Windows.Forms.RadioButton
    Friend WithEvents RBFestwert As System.Windows.Forms.RadioButton
    Friend WithEvents LBLuebernahme As System.Windows.Forms.Label
    Friend WithEvents Pkurve As System.Windows.Forms.Panel
    Friend WithEvents TXTkurve As System.Windows.Forms.TextBox
    Friend WithEvents LBLkurve As System.Windows.Forms.Label
    Friend WithEvents Pnachbehandlung As System.Windows.Forms.Panel
    Friend WithEvents RBnachnein As System.Windows.Forms.RadioButton
    Friend WithEvents RBnachja As System.Windows.Forms.RadioButton
    Friend WithEvents LBLnachbehandlung As System.Windows.Forms.Label
    Friend WithEvents LBLbw As System.Windows.Forms.Label
    Friend WithEvents TXTunit As System.Windows.Forms.TextBox
    Friend WithEvents TXTEnde As System.Windows.Forms.TextBox
    Friend WithEvents TXTAnfang As System.Windows.Forms.TextBox
    Friend WithEvents CBparameter As System.Windows.Forms.ComboBox
    Friend WithEvents LBLparameter As System.Windows.Forms.Label
    Friend WithEvents LBLunit As System.Windows.Forms.Label
    Friend WithEvents LBLende As System.Windows.Forms.Label
    Friend WithEvents LBLAnfang As System.Windows.Forms.Label
    Friend WithEvents Pwie As System.Windows.Forms.Panel
    Friend WithEvents RBlin As System.Windows.Forms.RadioButton
    Friend WithEvents RBgk As System.Windows.Forms.RadioButton
    Friend WithEvents LBLwie As System.Windows.Forms.Label
    Friend WithEvents Psub As System.Windows.Forms.Panel
    Friend WithEvents TXTminus As System.Windows.Forms.TextBox
    Friend WithEvents LBLminus As System.Windows.Forms.Label
    Friend WithEvents Paddsub As System.Windows.Forms.Panel
    Friend WithEvents RBsub As System.Windows.Forms.RadioButton
    Friend WithEvents RBadd As System.Windows.Forms.RadioButton
    Friend WithEvents LBLkorr As System.Windows.Forms.Label
    Friend WithEvents Pfaktor As System.Windows.Forms.Panel
    Friend WithEvents TXTfaktor As System.Windows.Forms.TextBox
    Friend WithEvents LBLfaktor As System.Windows.Forms.Label
    Friend WithEvents Plinpara As System.Windows.Forms.Panel
    Friend WithEvents CBlinpara As System.Windows.Forms.ComboBox
    Friend WithEvents LBLlinpara As System.Windows.Forms.Label

    ''' <summary>
    ''' Each Byte field starts at 0 until something assigns it. Under Visual Basic's default checked
    ''' arithmetic, assigning a value outside 0 to 255 throws OverflowException instead of wrapping.
    ''' </summary>
    Public Byte15 As Byte
    Public Byte16 As Byte
    Public Byte17 As Byte
    Public Byte18 As Byte
    Public Byte19 As Byte
    Public Byte20 As Byte
    ''' <summary>
    ''' Bytekali3 sits outside the numbered Byte15 to Byte20 sequence and is stored independently of
    ''' them.
    ''' </summary>
    Public Bytekali3 As Byte

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor and Dispose.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not on finalization. components can
        ' be Nothing if no container was ever created, so the check prevents a
        ' NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must run whether or not disposing is True, so that the Form releases its
        ' own controls and window handle.
        MyBase.Dispose(disposing)
    End Sub
End Class
