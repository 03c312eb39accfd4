' Backs a user control that edits a project's general data: job details, site coordinates, seismic
' inputs and foundation values. LoadDati copies shared DatiGenerali_ and related variables into
' the controls, and SalvaDati writes them back, so each control must stay paired with its variable
' in both methods. Combo handlers derive the stratigraphic factor S and the topographic factor ST,
' and CalcoloPGA multiplies them with the bedrock acceleration into the PGA box. Helpers fill
' coordinates from an address, fill bedrock acceleration and F0 from a web service, or open a map,
' and each is gated by the trial check in ClassRegistrazione.
Option Strict Off
Option Explicit On
Imports Liquiter.com.dormeto.www
Imports System.Drawing
Imports Dormeto.Framework.Geocode

Friend Class FRM_DATIGENERALI
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Slots 1 to 5 hold the five soil class labels, so combo index k shows Ts(k + 1); slot 0 is
    ''' never filled.
    ''' </summary>
    Dim Ts(5) As Object
    Dim Geocod As New Geocod


    Private Sub Combo_TipoSuolo_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles Combo_TipoSuolo.SelectedIndexChanged

        ' S is recomputed only when the soil class changes. Editing the bedrock acceleration or F0
        ' afterwards leaves the S box stale until another soil class is picked.
        TextBox_FattoreS.Text = AmplificazioneStratigrafica(ValR(Combo_AccelerazioneBedRock.Text), ValR(TextBox_AmplificazioneSpettraleF0.Text), (Combo_TipoSuolo.SelectedIndex))

    End Sub

    ''' <summary>
    ''' Computes S for soil index 0..4 (classes A..E) as a linear drop in F0·Ag, clamped per class.
    ''' For example, index 2 with Ag 0.25 and F0 2.5 gives 1.7 − 0.6·2.5·0.25 = 1.325, which is
    ''' within [1.0, 1.5]. Index 1 with Ag 0.05 and F0 2.4 gives 1.352, which is clamped to 1.2. Any
    ''' other index, including −1 when nothing is selected, matches no case and returns 0.
    ''' </summary>
    Function AmplificazioneStratigrafica(ByRef Ag As Single, ByRef F0 As Single, ByRef SoilIndex As Short) As Object
        Dim SS As Single
        Select Case SoilIndex
            Case 0
                ' Class A is a fixed 1.0 whatever Ag and F0 are.
                SS = 1.0#
            Case 1
                SS = 1.4 - 0.4 * F0 * Ag
                If SS < 1.0# Then SS = 1.0#
                If SS > 1.2 Then SS = 1.2#
            Case 2
                SS = 1.7 - 0.6 * F0 * Ag
                If SS < 1.0# Then SS = 1.0#
                If SS > 1.5 Then SS = 1.5#
            Case 3
                SS = 2.4 - 1.5 * F0 * Ag
                ' Class C is the only class whose lower bound is below 1, so S can reach 0.9 at
                ' high F0·Ag.
                If SS < 0.9 Then SS = 0.9#
                If SS > 1.8 Then SS = 1.8#
            Case 4
                SS = 2.0R - 1.1 * F0 * Ag
                If SS < 1.0# Then SS = 1.0#
                If SS > 1.6 Then SS = 1.6#
        End Select

        Return SS
    End Function

    Private Sub ComboBox_Morfologia_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles ComboBox_Morfologia.SelectedIndexChanged

        ' Maps morphology T1..T4 to ST 1, 1.2, 1.2 and 1.4. T2 and T3 share the same value.
        Select Case ComboBox_Morfologia.SelectedIndex
            Case 0
                TextBox_FattoreST.Text = 1
            Case 1
                TextBox_FattoreST.Text = 1.2

            Case 2
                TextBox_FattoreST.Text = 1.2
            Case 3
                TextBox_FattoreST.Text = 1.4
        End Select

    End Sub

    ''' <summary>
    ''' The operands are Object, so with Option Strict Off the product is evaluated late-bound. For
    ''' example, S 1.325, ST 1.2 and Ag 0.25 give a PGA of 0.3975.
    ''' </summary>
    Function CalcoloPGA() As Single
        Dim S As Object = ValR(TextBox_FattoreS.Text)
        Dim ST As Object, Ag As Object
        ST = ValR(TextBox_FattoreST.Text)
        Ag = ValR(Combo_AccelerazioneBedRock.Text)

        CalcoloPGA = S * ST * Ag

    End Function

    Private Sub ComboBox_Normativa_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles ComboBox_Normativa.SelectedIndexChanged

        ' Both standards reset the imposed safety factor to 1.25. Only the first one enables the
        ' zone button and shows the F0 input. The third item matches no case, so the controls keep
        ' whatever state the previous selection left.
        Select Case ComboBox_Normativa.SelectedIndex
            Case 0
                TextBox_FattoreSicurezzaImposto.Text = 1.25
                IndividuaZona.Enabled = True

                LabelFattoreAmplificazione.Visible = True
                TextBox_AmplificazioneSpettraleF0.Visible = True
                LabelF0.Visible = True

            Case 1
                TextBox_FattoreSicurezzaImposto.Text = 1.25
                IndividuaZona.Enabled = False

                LabelFattoreAmplificazione.Visible = False
                TextBox_AmplificazioneSpettraleF0.Visible = False
                LabelF0.Visible = False

        End Select

    End Sub

    Sub FRM_DATIGENERALI_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load


        ' The remote seismic service button is offered only when the interface language is IT.
        If Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage = "IT" Then
            BtnService.Visible = True
        Else
            BtnService.Visible = False
        End If

        TextBox_ProfonditaFalda.ForeColor = Color.Blue
        Picture4.Dock = System.Windows.Forms.DockStyle.Fill

        Ts(1) = Lr(210, "A-Formazioni litoidi o suoli omogenei molto rigidi Vs30>800") ' Formazioni Litoidi, Omogenee
        Ts(2) = Lr(211, "B-Sabbie, ghiaie molto addensate, argille molto consistenti Vs30=360-800")
        Ts(3) = Lr(212, "C-Sabbie, ghiaie mediamente addensate, argille di media consistenza Vs30=180-360")
        Ts(4) = Lr(213, "D-Terreni granulari sciolti e poco addensati, coesivi consistenti Vs30<180")
        Ts(5) = Lr(214, "E-Profili di terreno costituiti da strati superficiali alluvionali su substrato rigido Vs30>= 800m/s")

        Dim SoilIndex As Short
        With Combo_TipoSuolo
            LabelFondazioneBaseLunghezza.Text = Lr(181, "Base") & ", " & Lr(182, "Lunghezza")
            .Items.Clear()
            ' The loop starts at 1 because slot 0 of Ts is unused, which keeps combo indices 0..4
            ' aligned with the cases in AmplificazioneStratigrafica.
            For SoilIndex = 1 To UBound(Ts)
                .Items.Add(Ts(SoilIndex))
            Next
            ' Selecting index 0 fires the soil handler while the F0 box is still empty. The S
            ' value it writes is replaced later by the defaults below.
            .SelectedIndex = 0
        End With
        With ComboBox_Normativa
            .Items.Clear()
            .Items.Add(Lr(196, "Norme Tecniche Costruzioni, Circolare 2 febbraio 2009, n.617"))
            .Items.Add(Lr(197, "Eurocode 8"))
            .Items.Add(Lr(0, "Norme Tecniche Costruzioni 2018, Decreto 17 Gen. 2018"))
            .SelectedIndex = 0
        End With

        With ComboBox_Morfologia
            .Items.Clear()
            .Items.Add(Lr(221, "T1-Superficie pianeggiante, pendii e rilievi isolati con inclinazione media i<=15°"))
            .Items.Add(Lr(222, "T2-Pendii con inclinazione media i>15°"))
            .Items.Add(Lr(223, "T3-Rilievi con larghezza in cresta molto minore della larghezza di base. Pendenza 15<i<30°"))
            .Items.Add(Lr(224, "T4-Rilievi con larghezza in cresta molto minore della larghezza di base. Pendenza i>30°"))
            .SelectedIndex = 0
        End With

        With Combo_MagnitudoW
            .Items.Clear()
            .Items.Add("5.5")
            .Items.Add("6.0")

            .Items.Add("6.5")
            .Items.Add("7.0")
            .Items.Add("7.5")
            .Items.Add("8.0")
            .Items.Add("8.5")

            .SelectedIndex = 0
        End With

        ' The items are built with CStr, so their text follows the current culture's decimal
        ' separator.
        With Combo_AccelerazioneBedRock
            .Items.Clear()
            .Items.Add(CStr(0.05))
            .Items.Add(CStr(0.15))
            .Items.Add(CStr(0.25))
            .Items.Add(CStr(0.35))
            .SelectedIndex = 0
        End With

        With Combo_CalcoloStatoTensionale
            .Items.Clear()
            .Items.Add("Bussinesq")
            .Items.Add("Westergaard")
            .SelectedIndex = 0
        End With

        With Combo_CoefficientePoisson
            .Items.Clear()
            .Items.Add("0.25")
            .Items.Add("0.3")
            .Items.Add("0.35")
            .SelectedIndex = 0
        End With

        ' Nuovo runs after the combos are filled and blanks every text box. That is why the safety
        ' factor, S, ST and date defaults are written again afterwards.
        Nuovo()
        ' Clearing the longitude box already hides this button through its TextChanged handler.
        ' This line hides it regardless of that event.
        IndividuaZona.Visible = False


        TextBox_FattoreSicurezzaImposto.Text = 1.25
        TextBox_FattoreS.Text = 1
        TextBox_FattoreST.Text = 1
        TextBox_Data.Text = Today

    End Sub

    ''' <summary>
    ''' Blanks every TextBox in the control tree but leaves combo selections untouched.
    ''' </summary>
    Sub Nuovo()

        Dim MyList As New List(Of Control)
        For Each txtBox As TextBox In FindControlRecursive(MyList, Me, GetType(TextBox))
            txtBox.Text = ""

        Next txtBox

    End Sub

    ''' <summary>
    ''' Walks the tree depth-first and appends to the caller's list, which is also returned. The
    ''' match uses exact type identity, so controls of a class derived from TextBox are not
    ''' collected.
    ''' </summary>
    Public Shared Function FindControlRecursive(list As List(Of Control), parent As Control, ctrlType As Type) As List(Of Control)

        If parent Is Nothing Then Return list
        If parent.[GetType]() Is ctrlType Then
            list.Add(parent)
        End If
        For Each child As Control In parent.Controls
            FindControlRecursive(list, child, ctrlType)
        Next
        Return list
    End Function

    Sub LoadDati()
        ' Any failing assignment, such as an out-of-range SelectedIndex from stored data, is
        ' skipped, and the remaining fields are still restored.
        On Error Resume Next


        With Combo_TipoSuolo
            ' Stored soil index 0 together with S 0 marks data that was never saved, so S defaults
            ' to 1 instead of 0.
            If (DatiGenerali_TipoSuolo = 0 And DatiGenerali_FattoreS = 0) Then DatiGenerali_FattoreS = 1
            ' Changing the index fires the soil handler, which overwrites the S box. The stored S
            ' is restored after the combos, so the saved value wins.
            .SelectedIndex = DatiGenerali_TipoSuolo
        End With

        With ComboBox_Normativa
            ' The standard handler resets the safety factor to 1.25. The stored factor is written
            ' back later in this method.
            .SelectedIndex = DatiGenerali_Normativa
        End With

        With Combo_MagnitudoW
            .Text = Magnitudo1
        End With

        With ComboBox_Morfologia
            If (Datigenerali_Morfologia = 0 And DatiGenerali_FattoreST = 0) Then DatiGenerali_FattoreST = 1
            .SelectedIndex = Datigenerali_Morfologia
        End With

        With Combo_AccelerazioneBedRock
            ' The bedrock combo is restored only when the stored bedrock acceleration is nonzero.
            ' Otherwise the first item is selected.
            If (DatiGenerali_AccelerazioneBedRock = 0) Then
                .SelectedIndex = 0
            Else
                ' Setting Text instead of SelectedIndex keeps a value that is not in the list,
                ' such as one returned by the seismic service.
                .Text = DatiGenerali_AccelerazioneBedRock
            End If
        End With
        With Combo_CalcoloStatoTensionale
            .SelectedIndex = DatiGenerali_FondazioneMetodoStatoTensionale
        End With
        With Combo_CoefficientePoisson
            If (DatiGenerali_FondazionePoisson = 0) Then
                .SelectedIndex = 0
            Else
                .Text = DatiGenerali_FondazionePoisson
            End If
        End With


        TextBox_TitoloLavoro.Text = DatiGenerali_TitoloLavoro
        TextBox_CodiceIdentificativo.Text = DatiGenerali_CodiceIdentificativo
        TextBox_Cliente.Text = DatiGenerali_Cliente
        TextBox_Note.Text = DatiGenerali_Note
        TextBox_Indirizzo.Text = DatiGenerali_Indirizzo
        TextBox_Longitudine.Text = DatiGenerali_Longitudine
        TextBox_Latitudine.Text = DatiGenerali_Latitudine
        TextBox_Data.Text = DatiGenerali_Data
        ' Text boxes are filled after all combos so that the stored values override anything the
        ' combo handlers computed.
        TextBox_FattoreSicurezzaImposto.Text = FattoreSicurezzaNormativa
        TextBox_ProfonditaFalda.Text = Profonditafaldagenerale
        TextBox_PGA.Text = Accelerazionemax

        TextBox_DistanzaEpicentrrale.Text = DatiGenerali_DistanzaEpicentrale
        TextBox_AmplificazioneSpettraleF0.Text = DatiGenerali_AmplificazioneSpettraleF0
        TextBox_FattoreS.Text = DatiGenerali_FattoreS
        TextBox_FattoreST.Text = DatiGenerali_FattoreST

        TextBox_BaseFondazione.Text = DatiGenerali_FondazioneBase
        TextBox_LunghezzaFondazione.Text = DatiGenerali_FondazioneLunghezza
        TextBox_CaricoFondazione.Text = DatiGenerali_FondazioneCarico
        Combo_CalcoloStatoTensionale.SelectedIndex = DatiGenerali_FondazioneMetodoStatoTensionale

    End Sub

    Sub SalvaDati()
        On Error Resume Next

        ' In the trial version, nothing is saved and the shared variables keep their previous
        ' contents.
        If ClassRegistrazione.VersioneDiprovaGPA_WP(False, Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage) Then Exit Sub
        Dim HNASHA As String = ""
        ClassRegistrazione.AgeExe(HNASHA)


        DatiGenerali_TitoloLavoro = TextBox_TitoloLavoro.Text
        DatiGenerali_CodiceIdentificativo = TextBox_CodiceIdentificativo.Text
        DatiGenerali_Cliente = TextBox_Cliente.Text
        DatiGenerali_Note = TextBox_Note.Text
        DatiGenerali_Normativa = ComboBox_Normativa.SelectedIndex
        DatiGenerali_NormativaDescr = ComboBox_Normativa.Text
        DatiGenerali_Indirizzo = TextBox_Indirizzo.Text
        DatiGenerali_Longitudine = ValR(TextBox_Longitudine.Text)
        DatiGenerali_Latitudine = ValR(TextBox_Latitudine.Text)
        DatiGenerali_Data = TextBox_Data.Text
        FattoreSicurezzaNormativa = ValR(TextBox_FattoreSicurezzaImposto.Text)
        Profonditafaldagenerale = ValR(TextBox_ProfonditaFalda.Text)
        Accelerazionemax = ValR(TextBox_PGA.Text)
        Magnitudo1 = ValR(Combo_MagnitudoW.Text)
        DatiGenerali_DistanzaEpicentrale = ValR(TextBox_DistanzaEpicentrrale.Text)
        DatiGenerali_FattoreS = ValR(TextBox_FattoreS.Text)
        DatiGenerali_FattoreST = ValR(TextBox_FattoreST.Text)
        DatiGenerali_FondazioneBase = ValR(TextBox_BaseFondazione.Text)
        DatiGenerali_FondazioneLunghezza = ValR(TextBox_LunghezzaFondazione.Text)
        DatiGenerali_FondazioneCarico = ValR(TextBox_CaricoFondazione.Text)
        DatiGenerali_FondazioneMetodoStatoTensionale = Combo_CalcoloStatoTensionale.SelectedIndex
        DatiGenerali_FondazionePoisson = ValR(Combo_CoefficientePoisson.Text)


        ' DatiGenerali_TipoSuolo and Datigenerali_Morfologia store the combo index, and each is
        ' saved with its display text in the Descr variable.
        DatiGenerali_TipoSuolo = ValR((Combo_TipoSuolo.SelectedIndex))
        DatiGenerali_TipoSuoloDescr = Combo_TipoSuolo.Text


        Datigenerali_Morfologia = ComboBox_Morfologia.SelectedIndex
        Datigenerali_MorfologiaDescr = ComboBox_Morfologia.Text
        DatiGenerali_AccelerazioneBedRock = (ValR(Combo_AccelerazioneBedRock.Text))
        DatiGenerali_AmplificazioneSpettraleF0 = (ValR(TextBox_AmplificazioneSpettraleF0.Text))



    End Sub


    Private Sub IndividuaZona_Click(eventSender As Object, eventArgs As EventArgs) Handles IndividuaZona.Click

        ' Both coordinates need more than one non-blank character before a map is opened.
        If (TextBox_Latitudine.Text.Trim.Length <= 1) OrElse (TextBox_Longitudine.Text.Trim.Length <= 1) Then Exit Sub

        Dim result As Boolean = ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate


        ' In the trial version the click does nothing. Otherwise, a licence without update rights
        ' shows string resource 66.
        If Not ClassRegistrazione.VersioneDiprovaGPA_WP(False, Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage) Then
            If result Then
                Dim Zoom As Integer = 100

                ' Commas are turned into dots so that coordinates typed with a comma decimal
                ' separator form a valid query value, joined as latitude|longitude.
                Dim CoordinateVeronaItalia As String = Replace(TextBox_Latitudine.Text, ",", ".") & "|" & Replace(TextBox_Longitudine.Text, ",", ".")


                If Len(CoordinateVeronaItalia) < 2 Then
                    CoordinateVeronaItalia = "39.331689|16.181395"
                End If

                CoordinateVeronaItalia = CoordinateVeronaItalia & "&zoom=" & Zoom & "&movable=movable"

                Dim URLstring As Object
                URLstring = "https://www.mapviewer.example/gpg.aspx?latlng=" & CoordinateVeronaItalia
                ' Process.Start with an address string hands it to the system's default handler,
                ' normally the browser.
                System.Diagnostics.Process.Start(URLstring)
            Else
                MessageBox.Show(ClassRegistrazione.LicenzaGPA_WP.GetStringResource(66), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub PushButton1_Click(eventSender As Object, eventArgs As EventArgs) Handles PushButton1.Click
        TextBox_PGA.Text = CalcoloPGA()
    End Sub

    Private Sub PushButtonCancel_Click(eventSender As Object, eventArgs As EventArgs) Handles PushButtonCancel.Click

    End Sub

    Private Sub PushButtonOK_Click(eventSender As Object, eventArgs As EventArgs) Handles PushButtonOK.Click
        Call SalvaDati()
    End Sub

    Private Sub BtnService_Click(sender As Object, e As EventArgs) Handles BtnService.Click

        If ClassRegistrazione.VersioneDiprovaGPA_WP(False, Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage) Then Exit Sub
        Dim x As New ServiceSoapClient
        Dim oResult As TipoPuntoSismico
        ' Empty coordinate boxes are filled with fixed default coordinates before the query, so
        ' the service always gets a point.
        If TextBox_Latitudine.Text.Trim.Length = 0 Then TextBox_Latitudine.Text = 42.190367
        If TextBox_Longitudine.Text.Trim.Length = 0 Then TextBox_Longitudine.Text = 12.773768
        Dim latitude = ValR(TextBox_Latitudine.Text)
        Dim longitude = ValR(TextBox_Longitudine.Text)
        Dim latitude_converted, longitude_converted As Single
        Try
            ' The service converts the WGS84 input to ED50, and the converted pair is passed to
            ' the parameter request that follows.
            x.CovertiCoordinate(latitude, longitude, "WGS84", "ED50", latitude_converted, longitude_converted)
            oResult = x.CalcolaParametriSismiciExtendedD(latitude_converted, longitude_converted, "ED50", 1 + 1, 50, 0, latitude_converted, longitude_converted, latitude, longitude)
            Combo_AccelerazioneBedRock.Font = New Font(Combo_AccelerazioneBedRock.Font, CType(CInt(Me.Font.Bold), FontStyle))
            ' The SLV Ag and F0 results are written with two decimals. S is not recomputed here,
            ' so the soil class must be reselected to refresh it.
            Combo_AccelerazioneBedRock.Text = oResult.SLV.Ag.ToString("0.00")
            TextBox_AmplificazioneSpettraleF0.Text = oResult.SLV.F0.ToString("0.00")
            TextBox_AmplificazioneSpettraleF0.Font = New Font(TextBox_AmplificazioneSpettraleF0.Font, CType(CInt(Me.Font.Bold), FontStyle))
            Combo_AccelerazioneBedRock.Font = New Font(Combo_AccelerazioneBedRock.Font, CType(CInt(Me.Font.Bold), FontStyle))
            ' DoEvents lets the control repaint the new values and fonts before the handler
            ' returns.
            Application.DoEvents()
        Catch ex As Exception
            ' Any service or conversion failure shows only the exception text and leaves the
            ' fields as they were.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub LinkLabelLocalizza_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelLocalizza.LinkClicked
        If TextBox_Indirizzo.Text.Trim.Length = 0 Then Exit Sub
        Dim result As Boolean = ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate
        If Not ClassRegistrazione.VersioneDiprovaGPA_WP(False, Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage) Then
            Try
                Dim latLon = New Dormeto.Framework.Geocode.LatLon()
                ' The address lookup replaces both coordinate boxes, and the longitude change then
                ' updates the zone button's visibility.
                latLon = New Dormeto.Framework.Geocode.Geocod().GetLatLongFromAddress(TextBox_Indirizzo.Text)
                TextBox_Latitudine.Text = latLon.Latitude
                TextBox_Longitudine.Text = latLon.Longitude
            Catch ex As Exception
                MessageBox.Show(ex.Message, "An error has occurred")
            End Try
        Else
            MessageBox.Show(ClassRegistrazione.LicenzaGPA_WP.GetStringResource(66), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub TextBox_Longitudine_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Longitudine.TextChanged
        ' The zone button appears only for a longitude that parses above 0. A negative or blank
        ' longitude hides it.
        IndividuaZona.Visible = ValR(TextBox_Longitudine.Text) > 0
    End Sub

    Private Sub TextBox_Indirizzo_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Indirizzo.TextChanged
        ' Whitespace-only text still enables the link, but the click handler trims it and exits.
        LinkLabelLocalizza.Enabled = TextBox_Indirizzo.Text.Length > 0
    End Sub
End Class
