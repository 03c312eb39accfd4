' Edits a set of liquefaction-analysis options kept in shared OpzAnalisi_ variables outside this
' form, copying them into controls in LoadDati and back in SalvaDati, which runs only from the OK
' button. LoadDati first replaces zero or empty stored values with defaults, so it should run
' after Load has filled the critical-depth combo. The MSF choice is split between a checkbox for
' automatic selection and four radio buttons, and the handlers keep the manual MSF value field
' visible only while RadioButtonMSFAssegnato is checked. Nuovo is a separate reset that blanks the
' FlatEdit fields.
Partial Class FRM_OPZIONI_ANALISI

	''' <summary>
	''' Checking or unchecking the box hides the manual MSF field and clears three of the four MSF
	''' radio buttons; RadioButtonMSFAssegnato keeps its state, so it can stay checked while its
	''' field is hidden.
	''' </summary>
	Private Sub CheckBoxAssegnaMSFAutomaticamente_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CheckBoxAssegnaMSFAutomaticamente.CheckStateChanged
		NascondiMSFAssegnato()
		Me.RadioButtonMSFIdriss.Checked = False
		Me.RadioButtonMSFAndruss.Checked = False
		Me.RadioButtonMSFBoulanger.Checked = False
	End Sub

	Sub FRM_OPZIONI_ANALISI_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load

		Picture1.Dock = DockStyle.Fill

		' The combo offers only 20 and 10, and index 0 selects 20, the same value LoadDati uses
		' when the stored depth is zero or negative.
		With ComboBoxProfCritica
			.Items.Clear()
			.Items.Add("20")
			.Items.Add("10")
			.SelectedIndex = 0
		End With

		Label1.Text = Lr(506, "* Nei metodi … MSF è calcolata automaticamente") & ": Boulanger & Idriss, 2014"


	End Sub

	''' <summary>
	''' Only controls directly in Me.Controls are visited, so FlatEdit controls placed inside panels
	''' or group boxes are not cleared; the match is on the runtime type name.
	''' </summary>
	Sub Nuovo()

        Dim objControl As System.Windows.Forms.Control
        Dim TipoControllo As String

        For Each objControl In Me.Controls
            TipoControllo = TypeName(objControl)
            If TipoControllo = "FlatEdit" Then
                objControl.Text = ""
            End If
        Next objControl

    End Sub

    Sub LoadDati()

        With Me


            ' Each default is written back to the shared variable as well as shown, so a stored
            ' magnitude of 0 becomes 5 in both places; a user can never keep a zero here.
            If Len(OpzAnalisi_EsclVerifLiq_Accelerazione_valore) = 0 Then OpzAnalisi_EsclVerifLiq_Accelerazione_valore = "0.1-0.15"
            If OpzAnalisi_EsclVerifLiq_Magnitudo_Valore = 0 Then OpzAnalisi_EsclVerifLiq_Magnitudo_Valore = 5
            If OpzAnalisi_EsclVerifLiq_Falda_Valore = 0 Then OpzAnalisi_EsclVerifLiq_Falda_Valore = 15
            If OpzAnalisi_EsclVerifLiq_N160_Valore = 0 Then OpzAnalisi_EsclVerifLiq_N160_Valore = 60
            If OpzAnalisi_EsclVerifLiq_qc1_Valore = 0 Then OpzAnalisi_EsclVerifLiq_qc1_Valore = 180

            .TextBox_Accelerazione.Text = OpzAnalisi_EsclVerifLiq_Accelerazione_valore
            .TextBox_Magnitude.Text = OpzAnalisi_EsclVerifLiq_Magnitudo_Valore
            .TextBox_ProfonditaFalda.Text = OpzAnalisi_EsclVerifLiq_Falda_Valore
            .TextBox_N160.Text = OpzAnalisi_EsclVerifLiq_N160_Valore
            .TextBox_Qc1.Text = OpzAnalisi_EsclVerifLiq_qc1_Valore

            ' If any CheckState or Checked assignment throws, the remaining ones in this block are
            ' skipped and loading goes on with the MSF value field.
            Try

                .CheckBox_Acce.CheckState = OpzAnalisi_EsclVerifLiq_Accelerazione
                .CheckBox_M.CheckState = OpzAnalisi_EsclVerifLiq_Magnitudo
                .CheckBox_Falda.CheckState = OpzAnalisi_EsclVerifLiq_Falda
                .CheckBox_N160.CheckState = OpzAnalisi_EsclVerifLiq_N160
                .CheckBox_Qc1N.CheckState = OpzAnalisi_EsclVerifLiq_qc1
                .CheckBox_Gran.CheckState = OpzAnalisi_EsclVerifLiq_Granulometria
                .CheckBox_Seed.CheckState = OpzAnalisi_Autore_Seed
                .CheckBox_Iwasa.CheckState = OpzAnalisi_Autore_Iwasa
                .CheckBox_Toki.CheckState = OpzAnalisi_Autore_Toki
                .CheckBox_Finn.CheckState = OpzAnalisi_Autore_Finn
                .CheckBox_Corte.CheckState = OpzAnalisi_Autore_Corte
                .CheckBox_Robert.CheckState = OpzAnalisi_Autore_Robert
                .CheckBox_Andrus.CheckState = OpzAnalisi_Autore_Andrus
                .CheckBox_EC8_SPT.CheckState = OpzAnalisi_Autore_Ec8_SPT
                .CheckBox_EC8_CPT.CheckState = OpzAnalisi_Autore_Ec8_CPT
                .CheckBox_EC8_VS.CheckState = OpzAnalisi_Autore_Ec8_Vs
                .CheckBox_NTC.CheckState = OpzAnalisi_Autore_NTC
                .CheckBox_Boulanger.CheckState = OpzAnalisi_Autore_Boulanger
                .CheckBox_Cinese.CheckState = OpzAnalisi_MetodoCinese
                .CheckBox_Francese.CheckState = OpzAnalisi_MetodoFrancese
                .CheckBox_Yould.CheckState = OpzAnalisi_MetodoYould
                .CheckBox_DistEp.CheckState = OpzAnalisi_MetodoDistanzaEpicentrale
                .CheckBoxAssegnaMSFAutomaticamente.CheckState = OpzAnalisi_MSFSelezionaMetodoAuto
                .RadioButtonMSFAndruss.Checked = OpzAnalisi_MSFAndruss
                .RadioButtonMSFIdriss.Checked = OpzAnalisi_MSFIdriss
                .RadioButtonMSFBoulanger.Checked = OpzAnalisi_MSFBoulanger
                .RadioButtonMSFAssegnato.Checked = OpzAnalisi_MSFAssegnato

            Catch ex As Exception

            End Try

            ' The field gets the stored value even when it is hidden, so switching back to the
            ' assigned MSF option shows the last saved number.
            .FlatEditMSFAssegnato.Text = OpzAnalisi_MSFAssegnato_Valore

            ' Code 1 selects Sonmez 2003; 0 and any other value select Iwasaki 1982.
            If OpzAnalisi_MetodoIPLAutore = 0 Then
                RadIwasaki1982.Checked = True
            ElseIf OpzAnalisi_MetodoIPLAutore = 1 Then
                RadSonmez2003.Checked = True
            Else
                RadIwasaki1982.Checked = True
            End If

            ' The number is set as combo text, so a stored depth not in the list, such as 15, is
            ' still shown as typed text rather than forcing 20.
            If OpzAnalisi_MetodoIPLprofcritica <= 0 Then OpzAnalisi_MetodoIPLprofcritica = 20
            ComboBoxProfCritica.Text = OpzAnalisi_MetodoIPLprofcritica

        End With

    End Sub

    Sub SalvaDati()

        With Me

            ' Acceleration stays text because it can hold a range like the default "0.1-0.15"; the
            ' other thresholds go through ValR.
            OpzAnalisi_EsclVerifLiq_Accelerazione_valore = Trim(.TextBox_Accelerazione.Text)
            OpzAnalisi_EsclVerifLiq_Magnitudo_Valore = ValR(.TextBox_Magnitude.Text)
            OpzAnalisi_EsclVerifLiq_Falda_Valore = ValR(.TextBox_ProfonditaFalda.Text)
            OpzAnalisi_EsclVerifLiq_N160_Valore = ValR(.TextBox_N160.Text)
            OpzAnalisi_EsclVerifLiq_qc1_Valore = ValR(.TextBox_Qc1.Text)

            OpzAnalisi_EsclVerifLiq_Accelerazione = .CheckBox_Acce.CheckState
            OpzAnalisi_EsclVerifLiq_Magnitudo = .CheckBox_M.CheckState
            OpzAnalisi_EsclVerifLiq_Falda = .CheckBox_Falda.CheckState
            OpzAnalisi_EsclVerifLiq_N160 = .CheckBox_N160.CheckState
            OpzAnalisi_EsclVerifLiq_qc1 = .CheckBox_Qc1N.CheckState
            OpzAnalisi_EsclVerifLiq_Granulometria = .CheckBox_Gran.CheckState
            OpzAnalisi_Autore_Seed = .CheckBox_Seed.CheckState
            OpzAnalisi_Autore_Iwasa = .CheckBox_Iwasa.CheckState
            OpzAnalisi_Autore_Toki = .CheckBox_Toki.CheckState
            OpzAnalisi_Autore_Finn = .CheckBox_Finn.CheckState
            OpzAnalisi_Autore_Corte = .CheckBox_Corte.CheckState
            OpzAnalisi_Autore_Robert = .CheckBox_Robert.CheckState
            OpzAnalisi_Autore_Andrus = .CheckBox_Andrus.CheckState
            OpzAnalisi_Autore_Ec8_SPT = .CheckBox_EC8_SPT.CheckState
            OpzAnalisi_Autore_Ec8_CPT = .CheckBox_EC8_CPT.CheckState
            OpzAnalisi_Autore_Ec8_Vs = .CheckBox_EC8_VS.CheckState
            OpzAnalisi_Autore_NTC = .CheckBox_NTC.CheckState
            OpzAnalisi_Autore_Boulanger = .CheckBox_Boulanger.CheckState
            OpzAnalisi_MetodoCinese = .CheckBox_Cinese.CheckState
            OpzAnalisi_MetodoFrancese = .CheckBox_Francese.CheckState
            OpzAnalisi_MetodoYould = .CheckBox_Yould.CheckState
            OpzAnalisi_MetodoDistanzaEpicentrale = .CheckBox_DistEp.CheckState

            ' These mirror LoadDati in reverse, so a control added to one list must be added to
            ' the other to round-trip.
            OpzAnalisi_MSFSelezionaMetodoAuto = .CheckBoxAssegnaMSFAutomaticamente.CheckState
            OpzAnalisi_MSFAndruss = .RadioButtonMSFAndruss.Checked
            OpzAnalisi_MSFIdriss = .RadioButtonMSFIdriss.Checked
            OpzAnalisi_MSFBoulanger = .RadioButtonMSFBoulanger.Checked
            OpzAnalisi_MSFAssegnato = .RadioButtonMSFAssegnato.Checked

            OpzAnalisi_MSFAssegnato_Valore = ValR(.FlatEditMSFAssegnato.Text)

            ' If neither radio button is checked, the stored IPL author code keeps its previous
            ' value.
            If .RadIwasaki1982.Checked Then OpzAnalisi_MetodoIPLAutore = 0
            If .RadSonmez2003.Checked Then OpzAnalisi_MetodoIPLAutore = 1
            ' The depth comes from the combo text, so a typed value is saved as well; one that
            ' gives zero or less is turned back into 20 by the next LoadDati.
            OpzAnalisi_MetodoIPLprofcritica = ValR(.ComboBoxProfCritica.Text)


        End With

    End Sub

    Private Sub PushButtonCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles PushButtonCancel.Click

    End Sub

    ''' <summary>
    ''' The shared option variables change only through SalvaDati, so closing the form any other way
    ''' leaves them as they were.
    ''' </summary>
    Private Sub PushButtonOK_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles PushButtonOK.Click
        SalvaDati()
    End Sub

    Private Sub RadioButtonMSFAndruss_ClickEvent(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles RadioButtonMSFAndruss.Click
        NascondiMSFAssegnato()
    End Sub

    ''' <summary>
    ''' This handler only shows the field; hiding it is left to the other MSF radio clicks, the
    ''' automatic checkbox and NascondiMSFAssegnato.
    ''' </summary>
    Private Sub RadioButtonMSFAssegnato_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles RadioButtonMSFAssegnato.CheckedChanged

        ' eventSender is typed Object, so Checked is resolved late-bound at run time on the
        ' sending radio button.
        If eventSender.Checked Then
            Me.LabelMSFAssegnato.Visible = True
            Me.FlatEditMSFAssegnato.Visible = True
        End If

    End Sub

    Private Sub RadioButtonMSFBoulanger_ClickEvent(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles RadioButtonMSFBoulanger.Click
        NascondiMSFAssegnato()
    End Sub
    Private Sub RadioButtonMSFIdriss_ClickEvent(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles RadioButtonMSFIdriss.Click
        NascondiMSFAssegnato()
    End Sub

    ''' <summary>
    ''' Public so code outside the form can hide the manual MSF label and value field too.
    ''' </summary>
    Public Sub NascondiMSFAssegnato()
        Me.LabelMSFAssegnato.Visible = False
        Me.FlatEditMSFAssegnato.Visible = False
    End Sub

    ''' <summary>
    ''' Forces the first combo entry, 20, and locks the combo so the depth cannot be changed while
    ''' Iwasaki 1982 is chosen.
    ''' </summary>
    Private Sub RadIwasaki1982_ClickEvent(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Me.ComboBoxProfCritica.SelectedIndex = 0
        Me.ComboBoxProfCritica.Enabled = False
    End Sub


    ''' <summary>
    ''' Unlocks the combo without changing its selection, so the depth last shown stays until the
    ''' user picks another.
    ''' </summary>
    Private Sub RadSonmez2003_ClickEvent(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        Me.ComboBoxProfCritica.Enabled = True
    End Sub

End Class
