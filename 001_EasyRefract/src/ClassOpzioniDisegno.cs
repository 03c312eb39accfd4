/*
 * Keeps the drawing options as one shared instance, reached through Istanza and created lazily
 * through a private constructor. setIstanza can put another instance in its place. Because the
 * constructor calls Reset, the values Reset assigns win over the field initializers; for instance,
 * TimeZoom starts at 100 and AltezzaTesto at 1, not at 1.0 and 0.1. The colour lookup methods
 * return a fixed fallback colour when an index lies beyond the stored array.
 */
using System;
using System.Drawing;

namespace EasyRefract;

[Serializable]
internal class ClassOpzioniDisegno
{
    /// <summary>
    /// The shared instance, which stays null until the first Istanza or setIstanza call.
    /// </summary>
    private static ClassOpzioniDisegno _istanza;

    private bool _velocita = true;

    private bool _shots = true;

    private bool _dromocrone = true;

    private bool _dromocroneTraslate;

    /// <summary>
    /// This initializer and those of _timeZoom and _altezzaTesto are overwritten by Reset in the
    /// constructor, so they never reach callers.
    /// </summary>
    private double _amplificazioneTracce = 1.0;

    /// <summary>
    /// Reset never assigns this jagged array, so it stays null until something sets
    /// AmplificazioneTracceSingolo.
    /// </summary>
    private double[][] _amplificazioneTracceSingolo;

    private double _timeZoom = 1.0;

    private EEvidenziaOnda _evidenziaOnda = EEvidenziaOnda.Positiva;

    private int _angoloSemicerchio = 30;

    private double _altezzaTesto = 0.1;

    private Color[] _coloreStrato;

    /// <summary>
    /// A public field with no property, and Reset does not restore it, so a changed value survives
    /// a Reset.
    /// </summary>
    public Color ColoreSemionda = Color.Red;

    private Color _colorePosSorgenti;

    private Color _colorePosGeofoni;

    private Color[] _coloriBattute;

    private bool _zoomFinestraSeparata;

    private double _spessoreMax;

    private double _scalaX;

    private double _scalaY;

    /// <summary>
    /// The bounds start at double.MinValue, maxima included, and Reset restores exactly that value
    /// for all four.
    /// </summary>
    private double _minX = double.MinValue;

    private double _minY = double.MinValue;

    private double _maxX = double.MinValue;

    private double _maxY = double.MinValue;

    private string _didascaliaAsseX = "";

    private string _didascaliaAsseY = "";

    private double _radiusG;

    /// <summary>
    /// Like the bounds, both start at double.MinValue and return to it on Reset.
    /// </summary>
    private double _DidascaliaX = double.MinValue;

    private double _DidascaliaY = double.MinValue;

    public string DidascaliaAsseX
    {
        get
        {
            return _didascaliaAsseX;
        }
        set
        {
            _didascaliaAsseX = value;
        }
    }

    public string DidascaliaAsseY
    {
        get
        {
            return _didascaliaAsseY;
        }
        set
        {
            _didascaliaAsseY = value;
        }
    }

    public double MinX
    {
        get
        {
            return _minX;
        }
        set
        {
            _minX = value;
        }
    }

    public double MaxX
    {
        get
        {
            return _maxX;
        }
        set
        {
            _maxX = value;
        }
    }

    public double Miny
    {
        get
        {
            return _minY;
        }
        set
        {
            _minY = value;
        }
    }

    public double Maxy
    {
        get
        {
            return _maxY;
        }
        set
        {
            _maxY = value;
        }
    }

    public double RadiusG
    {
        get
        {
            return _radiusG;
        }
        set
        {
            _radiusG = value;
        }
    }

    public double DidascaliaX
    {
        get
        {
            return _DidascaliaX;
        }
        set
        {
            _DidascaliaX = value;
        }
    }

    public double DidascaliaY
    {
        get
        {
            return _DidascaliaY;
        }
        set
        {
            _DidascaliaY = value;
        }
    }

    public bool Velocita
    {
        get
        {
            return _velocita;
        }
        set
        {
            _velocita = value;
        }
    }

    public bool Shots
    {
        get
        {
            return _shots;
        }
        set
        {
            _shots = value;
        }
    }

    public bool Dromocrone
    {
        get
        {
            return _dromocrone;
        }
        set
        {
            _dromocrone = value;
        }
    }

    public bool DromocroneTraslate
    {
        get
        {
            return _dromocroneTraslate;
        }
        set
        {
            _dromocroneTraslate = value;
        }
    }

    public double AmplificazioneTracce
    {
        get
        {
            return _amplificazioneTracce;
        }
        set
        {
            _amplificazioneTracce = value;
        }
    }

    public double TimeZoom
    {
        get
        {
            return _timeZoom;
        }
        set
        {
            _timeZoom = value;
        }
    }

    /// <summary>
    /// The getter hands out the array itself, so changing an element through it changes the colours
    /// that getColorRifrattore and getColoreStrato return.
    /// </summary>
    public Color[] ColoreStrato
    {
        get
        {
            return _coloreStrato;
        }
        set
        {
            _coloreStrato = value;
        }
    }

    public Color ColorePosSorgenti
    {
        get
        {
            return _colorePosSorgenti;
        }
        set
        {
            _colorePosSorgenti = value;
        }
    }

    public Color ColorePosGeofoni
    {
        get
        {
            return _colorePosGeofoni;
        }
        set
        {
            _colorePosGeofoni = value;
        }
    }

    /// <summary>
    /// Returns the live palette array, so element changes made by a caller change what
    /// getColorBattuta returns.
    /// </summary>
    public Color[] ColoriBattute
    {
        get
        {
            return _coloriBattute;
        }
        set
        {
            _coloriBattute = value;
        }
    }

    public bool ZoomFinestraSeparata
    {
        get
        {
            return _zoomFinestraSeparata;
        }
        set
        {
            _zoomFinestraSeparata = value;
        }
    }

    public EEvidenziaOnda EvidenziaOnda
    {
        get
        {
            return _evidenziaOnda;
        }
        set
        {
            _evidenziaOnda = value;
        }
    }

    public int AngoloSemicerchio
    {
        get
        {
            return _angoloSemicerchio;
        }
        set
        {
            _angoloSemicerchio = value;
        }
    }

    public double AltezzaTesto
    {
        get
        {
            return _altezzaTesto;
        }
        set
        {
            _altezzaTesto = value;
        }
    }

    public double SpessoreMax
    {
        get
        {
            return _spessoreMax;
        }
        set
        {
            _spessoreMax = value;
        }
    }

    public double ScalaX
    {
        get
        {
            return _scalaX;
        }
        set
        {
            _scalaX = value;
        }
    }

    public double ScalaY
    {
        get
        {
            return _scalaY;
        }
        set
        {
            _scalaY = value;
        }
    }

    /// <summary>
    /// May return null when nothing has assigned it, since neither the constructor nor Reset sets
    /// it.
    /// </summary>
    public double[][] AmplificazioneTracceSingolo
    {
        get
        {
            return _amplificazioneTracceSingolo;
        }
        set
        {
            _amplificazioneTracceSingolo = value;
        }
    }

    /// <summary>
    /// Private, so instances outside this class come only through Istanza; calling Reset here makes
    /// a new instance start from the Reset defaults.
    /// </summary>
    private ClassOpzioniDisegno()
    {
        Reset();
    }

    /// <summary>
    /// Restores every option to its default except ColoreSemionda and AmplificazioneTracceSingolo,
    /// which it leaves untouched.
    /// </summary>
    public void Reset()
    {
        // Six layer colours, read by position in getColorRifrattore and by enum value in
        // getColoreStrato.
        _coloreStrato = new Color[6]
        {
            Color.Black,
            Color.Black,
            Color.Blue,
            Color.Red,
            Color.Orange,
            Color.Yellow
        };
        _amplificazioneTracce = 1.0;
        _coloriBattute = new Color[12];
        _coloriBattute[0] = Color.AliceBlue;
        _velocita = true;
        _shots = true;
        _dromocrone = true;
        _dromocroneTraslate = false;
        _timeZoom = 100.0;
        // This 64-slot palette replaces the 12-slot array created just above, and num moves
        // through every slot from 0 to 63. From index 36 onward the sequence starts again from the
        // colour at index 0.
        _coloriBattute = new Color[64];
        int num = 0;
        _coloriBattute[num] = Color.FromArgb(123, 105, 206);
        num++;
        _coloriBattute[num] = Color.FromArgb(165, 120, 189);
        num++;
        _coloriBattute[num] = Color.FromArgb(215, 198, 126);
        num++;
        _coloriBattute[num] = Color.FromArgb(174, 192, 154);
        num++;
        _coloriBattute[num] = Color.FromArgb(134, 192, 215);
        num++;
        _coloriBattute[num] = Color.FromArgb(126, 155, 215);
        num++;
        _coloriBattute[num] = Color.FromArgb(147, 132, 215);
        num++;
        _coloriBattute[num] = Color.FromArgb(181, 144, 201);
        num++;
        _coloriBattute[num] = Color.FromArgb(223, 210, 153);
        num++;
        _coloriBattute[num] = Color.FromArgb(192, 206, 176);
        num++;
        _coloriBattute[num] = Color.FromArgb(161, 206, 224);
        num++;
        _coloriBattute[num] = Color.FromArgb(153, 176, 223);
        num++;
        _coloriBattute[num] = Color.FromArgb(171, 159, 224);
        num++;
        _coloriBattute[num] = Color.FromArgb(197, 168, 213);
        num++;
        _coloriBattute[num] = Color.FromArgb(232, 222, 180);
        num++;
        _coloriBattute[num] = Color.FromArgb(210, 220, 198);
        num++;
        _coloriBattute[num] = Color.FromArgb(188, 220, 233);
        num++;
        _coloriBattute[num] = Color.FromArgb(180, 197, 232);
        num++;
        _coloriBattute[num] = Color.FromArgb(195, 186, 233);
        num++;
        _coloriBattute[num] = Color.FromArgb(213, 192, 225);
        num++;
        _coloriBattute[num] = Color.FromArgb(240, 234, 207);
        num++;
        _coloriBattute[num] = Color.FromArgb(227, 234, 220);
        num++;
        _coloriBattute[num] = Color.FromArgb(215, 234, 242);
        num++;
        _coloriBattute[num] = Color.FromArgb(207, 218, 240);
        num++;
        _coloriBattute[num] = Color.FromArgb(219, 213, 242);
        num++;
        _coloriBattute[num] = Color.FromArgb(229, 216, 237);
        num++;
        _coloriBattute[num] = Color.FromArgb(248, 246, 234);
        num++;
        _coloriBattute[num] = Color.FromArgb(245, 247, 242);
        num++;
        _coloriBattute[num] = Color.FromArgb(242, 248, 251);
        num++;
        _coloriBattute[num] = Color.FromArgb(234, 239, 248);
        num++;
        _coloriBattute[num] = Color.FromArgb(242, 240, 250);
        num++;
        _coloriBattute[num] = Color.FromArgb(245, 240, 248);
        num++;
        _coloriBattute[num] = Color.FromArgb(206, 186, 99);
        num++;
        _coloriBattute[num] = Color.FromArgb(156, 178, 132);
        num++;
        _coloriBattute[num] = Color.FromArgb(107, 178, 206);
        num++;
        _coloriBattute[num] = Color.FromArgb(99, 134, 206);
        num++;
        _coloriBattute[num] = Color.FromArgb(123, 105, 206);
        num++;
        _coloriBattute[num] = Color.FromArgb(165, 120, 189);
        num++;
        _coloriBattute[num] = Color.FromArgb(215, 198, 126);
        num++;
        _coloriBattute[num] = Color.FromArgb(174, 192, 154);
        num++;
        _coloriBattute[num] = Color.FromArgb(134, 192, 215);
        num++;
        _coloriBattute[num] = Color.FromArgb(126, 155, 215);
        num++;
        _coloriBattute[num] = Color.FromArgb(147, 132, 215);
        num++;
        _coloriBattute[num] = Color.FromArgb(181, 144, 201);
        num++;
        _coloriBattute[num] = Color.FromArgb(223, 210, 153);
        num++;
        _coloriBattute[num] = Color.FromArgb(192, 206, 176);
        num++;
        _coloriBattute[num] = Color.FromArgb(161, 206, 224);
        num++;
        _coloriBattute[num] = Color.FromArgb(153, 176, 223);
        num++;
        _coloriBattute[num] = Color.FromArgb(171, 159, 224);
        num++;
        _coloriBattute[num] = Color.FromArgb(197, 168, 213);
        num++;
        _coloriBattute[num] = Color.FromArgb(232, 222, 180);
        num++;
        _coloriBattute[num] = Color.FromArgb(210, 220, 198);
        num++;
        _coloriBattute[num] = Color.FromArgb(188, 220, 233);
        num++;
        _coloriBattute[num] = Color.FromArgb(180, 197, 232);
        num++;
        _coloriBattute[num] = Color.FromArgb(195, 186, 233);
        num++;
        _coloriBattute[num] = Color.FromArgb(213, 192, 225);
        num++;
        _coloriBattute[num] = Color.FromArgb(240, 234, 207);
        num++;
        _coloriBattute[num] = Color.FromArgb(227, 234, 220);
        num++;
        _coloriBattute[num] = Color.FromArgb(215, 234, 242);
        num++;
        _coloriBattute[num] = Color.FromArgb(207, 218, 240);
        num++;
        _coloriBattute[num] = Color.FromArgb(219, 213, 242);
        num++;
        _coloriBattute[num] = Color.FromArgb(229, 216, 237);
        num++;
        _coloriBattute[num] = Color.FromArgb(248, 246, 234);
        num++;
        _coloriBattute[num] = Color.FromArgb(245, 247, 242);
        num++;
        _colorePosSorgenti = Color.Red;
        _colorePosGeofoni = Color.Blue;
        _zoomFinestraSeparata = false;
        _evidenziaOnda = EEvidenziaOnda.Positiva;
        // The fixed values set from here on (source and geophone colours, text height, angle,
        // maximum thickness and both scales) are the defaults every Reset returns to.
        _altezzaTesto = 1.0;
        _angoloSemicerchio = 30;
        _spessoreMax = 30.0;
        _scalaX = 100.0;
        _scalaY = 100.0;
        _minY = double.MinValue;
        _minX = double.MinValue;
        _maxX = double.MinValue;
        _maxY = double.MinValue;
        _radiusG = 0.0;
        _DidascaliaX = double.MinValue;
        _DidascaliaY = double.MinValue;
    }

    /// <summary>
    /// Indices at or past the palette length return Black, so with the 64-colour palette index 70
    /// gives Black. A negative index is not caught and throws IndexOutOfRangeException.
    /// </summary>
    public Color getColorBattuta(int index)
    {
        if (index < _coloriBattute.Length)
        {
            return _coloriBattute[index];
        }
        return Color.Black;
    }

    /// <summary>
    /// The fallback is Brown here, not Black: with the six default colours, index 5 gives Yellow
    /// and index 6 gives Brown.
    /// </summary>
    public Color getColorRifrattore(int index)
    {
        if (index < _coloreStrato.Length)
        {
            return _coloreStrato[index];
        }
        return Color.Brown;
    }

    /// <summary>
    /// Casts the enum to its integer value and uses that as the position in the same array
    /// getColorRifrattore reads, falling back to Black.
    /// </summary>
    public Color getColoreStrato(ENomeStrato id)
    {
        if ((int)id < _coloreStrato.Length)
        {
            return _coloreStrato[(int)id];
        }
        return Color.Black;
    }

    /// <summary>
    /// Replaces the shared instance outright; passing null makes the next Istanza call build a
    /// fresh one with Reset defaults.
    /// </summary>
    public static void setIstanza(ClassOpzioniDisegno istanza)
    {
        _istanza = istanza;
    }

    /// <summary>
    /// Builds the instance only on the first call that finds _istanza null, and returns that same
    /// object to every later caller until setIstanza replaces it.
    /// </summary>
    public static ClassOpzioniDisegno Istanza()
    {
        if (_istanza == null)
        {
            _istanza = new ClassOpzioniDisegno();
        }
        return _istanza;
    }
}
