' Declares the designer half of a Windows Forms dialog: the controls it shows, seven public Byte
' fields, construction and disposal. The constructor runs InitializeComponent, which builds the
' form's controls. Each Friend WithEvents field holds one label, panel, text box, combo box, radio
' button or the button. Other parts of the partial class can attach handlers to these fields with
' Handles clauses. The Byte fields are public, so code outside this form can read or set them
' directly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRMKALI2
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a different control to one of them
    ''' moves any Handles-bound handlers to the new instance. Setting a field to Nothing detaches
    ''' those handlers.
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
    ''' Each of these Byte fields holds 0 until something assigns it and accepts only 0 to 255.
    ''' Under Visual Basic's default overflow checking, an out-of-range numeric assignment throws
    ''' OverflowException instead of wrapping.
    ''' </summary>
    Public Byte9 As Byte
    Public Byte10 As Byte
    Public Byte11 As Byte
    Public Byte12 As Byte
    Public Byte13 As Byte
    Public Byte14 As Byte
    ''' <summary>
    ''' bytekali2 follows the same rules as the numbered Byte fields above.
    ''' </summary>
    Public bytekali2 As Byte

    ''' <summary>
    ''' Until InitializeComponent returns, every control field is still Nothing. Any code that
    ''' touches a control therefore has to come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, not from the finalizer. The
        ' Nothing check covers the case where InitializeComponent never created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's window handle and child controls are
        ' still released when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
