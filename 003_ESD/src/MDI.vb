' Designer-side part of the MDI ribbon form: it holds the component container, which Dispose
' releases before the base form cleans up, and private fields for project, panels, version
' checking and four Single arrays.
Imports C1.Win.C1Ribbon

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDI
    Inherits C1RibbonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing Then
                ' _components stays Nothing when no components were added, so this check avoids a
                ' null reference.
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private _components As System.ComponentModel.IContainer

    Private _dropBoxControls As GeoDropBoxLogin.ControlsManager

    Private _extraButton6 As RibbonButton

    Private _versionChecker As ICheckVersion

    Private _currentProject As ClassProgetto

    Private _localizationPanel As UserControlLocalizzazione

    Private _profileX As System.Single()
    Private _profileY As System.Single()
    Private _auxiliaryX As System.Single()
    Private _auxiliaryY As System.Single()
    Public LocalizzazioneImage As System.Drawing.Image

    Private Const AppTitle As String = "Contoso Slope"

End Class
