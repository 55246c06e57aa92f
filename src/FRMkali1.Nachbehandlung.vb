' Event handlers that reveal the form's post-processing input panels step by step as the user
' makes choices, and hide them again on reset. Choosing yes shows the fixed-value-or-parameter
' choice, picking a fixed value or a parameter fills and shows Pfestwert, and entering either
' value shows the example panel Pbei. Choosing no clears every limit, linearisation and
' calculation-type input and hides their panels.
Option Strict Off
Option Explicit On

Partial Public Class FRMkali1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change of RBnachja, whether it becomes checked or unchecked. CBschreiben
    ''' follows Pbei's current visibility.
    ''' </summary>
    Private Sub RBnachja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBnachja.CheckedChanged

        Pwie.Visible = True 'festwert / vonparameter panel
        If Pbei.Visible = True Then 'beispiel panel
            CBschreiben.Visible = True
        Else
            CBschreiben.Visible = False
        End If

    End Sub


    Private Sub CBvonparameter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBvonparameter.SelectedIndexChanged
        Puebernahme.Visible = True 'übernahmegruppe
    End Sub

    ''' <summary>
    ''' Also fires when RBFestwert is unchecked, including during the reset in
    ''' RBnachnein_CheckedChanged, so it can show TXTfestwert then.
    ''' </summary>
    Private Sub RBFestwert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFestwert.CheckedChanged 'festwert
        ' Pfestwert appears only while yes is selected, so switching value type after choosing no
        ' leaves it hidden.
        If RBnachja.Checked = True Then
            Pfestwert.Visible = True 'festwert panel
        End If
        LBLfestwert.Text = MDIRAMS.Bez(200)
        TXTfestwert.Visible = True 'festwert
        CBuebernahmeparameter.Visible = False 'übernahmeparameter
    End Sub

    ''' <summary>
    ''' Mirror of RBFestwert_CheckedChanged: it swaps the label and shows the parameter list in
    ''' place of the text box.
    ''' </summary>
    Private Sub RBparameter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBparameter.CheckedChanged 'parameter
        If RBnachja.Checked = True Then
            Pfestwert.Visible = True 'festwert panel
        End If
        LBLfestwert.Text = MDIRAMS.Bez(37)
        TXTfestwert.Visible = False 'festwert
        CBuebernahmeparameter.Visible = True 'übernahmeparameter
    End Sub


    ''' <summary>
    ''' Any edit shows the example, including clearing the text, as the reset does.
    ''' </summary>
    Private Sub TXTfestwert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTfestwert.TextChanged
        Pbei.Visible = True 'beispiel
    End Sub

    Private Sub CBuebernahmeparameter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBuebernahmeparameter.SelectedIndexChanged
        Pbei.Visible = True 'beispiel

    End Sub

    Private Sub RBnachnein_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBnachnein.CheckedChanged

        ' Only the transition to checked resets; unchecking RBnachnein does nothing here.
        If RBnachnein.Checked = True Then

            ' grenzwert leeren
            TXTgrenzwert.Text = Nothing
            CBvonparameter.Text = Nothing
            RBFestwert.Checked = False
            RBparameter.Checked = False
            CBuebernahmeparameter.Text = Nothing
            TXTfestwert.Text = Nothing

            RBueberschreiten.Checked = False
            RBunterschreiten.Checked = False

            ' Panels are hidden after the fields are cleared because clearing TXTfestwert and the
            ' radio buttons fires handlers above that make Pbei and the fields visible again.
            Pgrenzwert.Visible = False
            Puebernahme.Visible = False
            Pfestwert.Visible = False 'festwert panel
            Pbei.Visible = False 'beispiel

            ' Unlike the other controls, CBschreiben is left visible after the reset.
            CBschreiben.Visible = True 'beispielgruppe

            ' linearisierung leeren
            RBadd.Checked = False
            RBsub.Checked = False
            TXTminus.Text = Nothing
            TXTfaktor.Text = Nothing
            CBlinpara.Text = Nothing

            Plinpara.Visible = False
            Paddsub.Visible = False
            Psub.Visible = False
            Pfaktor.Visible = False

            ' berechnungsart leeren
            RBgk.Checked = False
            RBlin.Checked = False

            Pwie.Visible = False
            CBschreiben.Visible = True


        End If

    End Sub

    Private Sub RBueberschreiten_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBueberschreiten.CheckedChanged

        If RBueberschreiten.Checked = True Then
            CBschreiben.Visible = True
        End If

    End Sub

    Private Sub RBunterschreiten_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBunterschreiten.CheckedChanged
        If RBunterschreiten.Checked = True Then
            CBschreiben.Visible = True
        End If

    End Sub

End Class
