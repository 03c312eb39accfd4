Option Strict On
Option Explicit On


'''<summary>
'''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class MultiLang

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringResources.GetString(15752), GetType(MultiLang).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
    '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property LocalizedText1() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(10265), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText10() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8541), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText100() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8553), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText101() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8556), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText102() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8551), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText103() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8561), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText104() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8461), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText105() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8453), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText106() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8640), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText107() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8586), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText108() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8607), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText109() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8594), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText11() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8597), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText110() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8224), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText111() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8398), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText112() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(8328), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText113() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(6749), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText114() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(6657), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText115() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(6660), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText116() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(6687), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText117() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(6674), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText118() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(2335), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText119() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1516), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText12() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1440), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText120() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1095), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText121() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1119), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText122() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1106), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText123() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1109), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText124() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1145), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText125() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1024), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText126() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1042), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText127() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1083), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText128() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1246), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText129() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1258), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText13() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1267), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText130() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1153), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText131() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1189), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText132() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1928), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText133() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1923), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText134() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1965), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText135() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1952), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText136() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1979), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText137() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1982), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText138() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(1619), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText139() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(31984), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText14() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(31875), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText140() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(31879), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText141() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(31898), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText142() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(31932), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText143() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(31490), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText144() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(29949), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText145() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(29824), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText146() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(24340), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText147() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(21513), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText148() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(21560), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText149() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(21734), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText15() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(21753), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText150() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(21656), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText151() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(22360), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText152() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(22379), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText153() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(22382), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText154() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(22369), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText155() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(22372), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText156() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(22307), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText157() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20298), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText158() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20325), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText159() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20344), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText16() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20250), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText160() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20375), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText161() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20394), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText162() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20397), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText163() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20384), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText164() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20409), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText165() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20205), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText166() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20210), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText167() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20213), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText168() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(20143), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText169() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19397), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText17() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19410), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText170() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19414), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText171() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19433), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText172() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19436), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText173() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19431), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText174() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19450), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText175() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19453), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText176() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19440), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText177() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19339), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText178() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19342), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText179() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19329), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText18() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19332), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText180() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19352), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText181() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19347), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText182() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19350), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText183() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19369), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText184() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19372), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText185() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19367), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText186() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19386), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText187() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19389), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText188() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19376), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText189() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19019), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText19() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19022), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText190() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19010), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText191() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19013), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText192() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19032), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText193() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19027), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText194() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19028), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText195() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19047), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText196() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19066), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText197() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19069), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText198() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19056), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText199() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18955), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText2() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18958), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText20() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18947), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText200() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18951), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText201() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18970), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText202() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18973), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText203() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18960), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText204() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18987), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText205() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18990), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText206() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18977), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText207() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18980), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText208() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19007), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText21() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18994), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText22() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(18998), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText23() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19146), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText24() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19150), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText25() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19138), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText26() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19142), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText27() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19162), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText28() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19166), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText29() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19154), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText3() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19158), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText30() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19179), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText31() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19183), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText32() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19171), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText33() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19175), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText34() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19195), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText35() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19199), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText36() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19187), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText37() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19191), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText38() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19083), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText39() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19087), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText4() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19075), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText40() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19072), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText41() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19076), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText42() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19096), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText43() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19100), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText44() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19088), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText45() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19092), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText46() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19112), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText47() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19116), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText48() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19104), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText49() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19108), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText5() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19128), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText50() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19133), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText51() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(19121), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText52() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17770), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText53() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17774), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText54() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17762), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText55() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17766), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText56() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17786), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText57() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17790), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText58() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17778), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText59() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17782), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText6() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17674), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText60() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17679), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText61() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17667), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText62() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17671), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText63() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17691), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText64() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17695), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText65() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17683), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText66() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17687), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText67() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17707), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText68() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17711), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText69() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17699), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText7() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17703), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText70() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17700), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText71() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17720), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText72() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17724), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText73() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17712), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText74() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17716), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText75() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17864), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText76() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17868), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText77() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17856), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText78() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17860), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText79() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17880), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText8() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17884), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText80() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17873), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText81() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17877), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText82() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17905), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText83() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17909), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText84() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17801), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText85() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17805), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText86() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17793), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText87() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17797), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText88() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17817), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText89() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17821), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText9() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17809), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText90() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17814), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText91() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17834), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText92() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17838), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText93() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17826), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText94() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17830), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText95() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17850), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText96() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17854), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText97() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17842), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText98() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17846), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalizedText99() As String
        Get
            Return ResourceManager.GetString(StringResources.GetString(17482), resourceCulture)
        End Get
    End Property
End Class
