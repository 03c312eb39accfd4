/*
 * Keeps the state of one seismic project: job details, loaded SEG2 trace sets for P and S waves
 * with filtered copies, picks, travel-time arrays and GRM layers. Save gathers the state under
 * string keys in a Hashtable, serializes it with BinaryFormatter and gzip-compresses it. Open
 * reverses this for gzip or plain files, admits only the types ProgettoBinder lists and fills
 * defaults for missing values. Both work on the shared ClassPub.Progetto and the
 * ClassOpzioniDisegno instance from Istanza, not on the instance they are called on. ResetTracce
 * and ResetTracceVs2 rebuild the filtered lists from the originals, and TipoEaborazione derives
 * the processing mode from the number of loaded trace sets.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Drawing;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
using System.Text.RegularExpressions;
using FileStandard.SEG2;
using System.Windows.Forms;

namespace EasyRefract
{
    class ClassProgetto
    {
        #region campi

        #region dati commessa

        private string _descrizione = "";
        private DateTime _data = DateTime.Now;
        private string _latitudine = "";
        private string _longitudine = "";
        private string _altitudine = "";
        private string _via = "via Italia, Roma";
        private string _committente = "";
        private string _cantiere = "";
        private string _operatore = "";
        private string _responsabile = "";

        /// <summary>
        /// Save does not put these display and filter fields into its Hashtable, so they are not
        /// stored in project files and Open leaves them as they are.
        /// </summary>
        public bool GrigliaTRacce = true;
        public bool GrigliaDromocrone = true;
        public bool GrigliaProfilo = true;
        public double FrequenzaFiltro = 200;
        public double FrequenzaFiltroInferiore = 10;
        public int MediaMobileNumeroCampioni = 3;
        public int MediaMobileNumeroCicli = 1;

        #endregion

        #region dati acquisizione
        /// <summary>
        /// Geophone coordinates start as empty arrays so Length can be read before any project is
        /// loaded; Open replaces them with whatever the file holds, which is null when the key is
        /// absent.
        /// </summary>
        double[] _posizioniXGeofoni = new double[0];
        double[] _posizioniZGeofoni = new double[0];
        /// <summary>
        /// Arrival arrays start with four elements each; Open replaces them with the saved arrays
        /// without checking their lengths.
        /// </summary>
        double[] _arrvoSorgenteDestra = new double[4];
        double[] _arrvoSorgenteSinistra = new double[4];
        #endregion

        #endregion

        #region costruttore

        /// <summary>
        /// Seven GRM layers are created, each with its own random colour from ClassStratiGRM's
        /// constructor; _fleFiltrate and _fleVs2Filtrate stay null until ResetTracce,
        /// ResetTracceVs2 or Open sets them.
        /// </summary>
        public ClassProgetto()
        {
            _fle = new List<ClassSeg2>();
            _fleVs2 = new List<ClassSeg2>();
            _pick = new List<ClassPick>();
            _stratiGRM = new ClassStratiGRM[7];
            for (int i = 0; i < _stratiGRM.Length; i++)
            {
                _stratiGRM[i] = new ClassStratiGRM();
            }
            _studioTecnico = new ClassDatiStudioTecnico();
            _tmaxTracce = 200;
            _bloccoTesto = new BloccoTesto();
            _parametriTerreno = new ClassParametriTerreno();
        }

        #endregion

        #region proprietà

        public ClassParametriTerreno ParametriTerreno
        {
            get
            {
                // A null set, or a null left by deserialization, is replaced by fresh defaults on
                // the next read, so this getter never returns null.
                if (_parametriTerreno == null)
                    _parametriTerreno = new ClassParametriTerreno();
                return _parametriTerreno;
            }
            set
            {
                _parametriTerreno = value;
            }
        }

        /// <summary>
        /// Consulted by TipoEaborazione only when exactly one trace set is loaded; with zero or two
        /// or more sets the flag has no effect on the mode.
        /// </summary>
        public bool CalcolaCriticalDistance
        {
            get
            {
                return _criticalDistance;
            }
            set
            {
                _criticalDistance = value;
            }
        }

        /// <summary>
        /// determina se l'elaborazione è con il giombo, senza, in maniera reciproca o con GRM
        /// </summary>
        public ETipoElaborazione TipoEaborazione
        {
            get
            {
                // The mode follows _fle.Count: 0 gives None, 1 gives CriticalDistance or
                // Intercetta depending on _criticalDistance, 2 gives Reciproco, and 3 or more give
                // GRM. Adding or removing a trace set in fle therefore changes the mode without
                // any other call.
                switch (_fle.Count)
                {
                    case 0:
                        return ETipoElaborazione.None;
                    case 1:
                        if (_criticalDistance)
                            return ETipoElaborazione.CriticalDistance;
                        return ETipoElaborazione.Intercetta;

                    case 2:
                        return ETipoElaborazione.Reciproco;

                    case 3:
                        return ETipoElaborazione.GRM;
                    default:
                        return ETipoElaborazione.GRM;
                }
            }
        }

        public ETipoOnde TipoOnde
        {
            get
            {
                return _tipoOnde;
            }
            set
            {
                _tipoOnde = value;
            }
        }

        /// <summary>
        /// Restituisce o imposta la descrizione della commessa
        /// </summary>
        public string Descrizione
        {
            get { return _descrizione; }
            set { _descrizione = value; }
        }

        /// <summary>
        /// Restituisce o imposta la latitudine della commessa per questioni di localizzazione
        /// </summary>
        public string Latitudine
        {
            get { return _latitudine; }
            set { _latitudine = value; }
        }
        /// <summary>
        /// Restituisce o imposta la Longitudine della commessa per questioni di localizzazione
        /// </summary>
        public string Longitudine
        {
            get { return _longitudine; }
            set { _longitudine = value; }
        }

        /// <summary>
        /// Restituisce o imposta la altitudine della commessa
        /// </summary>
        public string Altitudine
        {
            get { return _altitudine; }
            set { _altitudine = value; }
        }

        /// <summary>
        /// Restituisce o imposta la data della commessa
        /// </summary>
        public DateTime Data
        {
            get { return _data; }
            set { _data = value; }
        }

        /// <summary>
        /// Restituisce o imposta la via della commessa
        /// </summary>
        public string Via
        {
            get { return _via; }
            set { _via = value; }
        }

        /// <summary>
        /// Restituisce o imposta l'immagine di localizzazione della commessa
        /// </summary>
        public Bitmap LocalizationImage
        {
            get
            {
                // Each read decodes the stored bytes into a new Bitmap, so callers may dispose
                // what they get without touching the stored image; the MemoryStream is not
                // disposed because a Bitmap built from a stream needs that stream for its
                // lifetime.
                if (_localizationImage == null)
                    return null;

                return new Bitmap(new MemoryStream(_localizationImage));
            }
            set
            {
                // Null is ignored instead of clearing the image, so once set the image can be
                // replaced but not removed through this property; for the same reason Open keeps
                // the current image when the file has none.
                if (value == null) return;
                MemoryStream ms = new MemoryStream();
                // The image is re-encoded as BMP whatever its source format, and Save later stores
                // the Bitmap the getter rebuilds from these bytes.
                value.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp);
                _localizationImage = ms.GetBuffer();

            }
        }

        /// <summary>Restituisce o imposta il campo committente della commessa
        /// </summary>
        public string Committente
        {
            get { return _committente; }
            set { _committente = value; }
        }

        /// <summary>
        /// Restituisce o imposta il cantiere della commessa
        /// </summary>
        public string Cantiere
        {
            get { return _cantiere; }
            set { _cantiere = value; }
        }

        /// <summary>
        /// Restituisce o imposta l'operatore della commessa
        /// </summary>
        public string Operatore
        {
            get { return _operatore; }
            set { _operatore = value; }
        }

        /// <summary>
        /// Restituisce o imposta il campo responsabile
        /// </summary>
        public string Responsabile
        {
            get { return _responsabile; }
            set { _responsabile = value; }
        }

        /// <summary>Restituisce o imposta l'immagine allegata alla commessa
        /// </summary>
        public Bitmap AllegatoImage
        {
            // Same scheme as LocalizationImage: a new Bitmap on each read, BMP bytes on write, and
            // null writes ignored.
            get
            {
                if (_allegatoImage == null)
                    return null;

                return new Bitmap(new MemoryStream(_allegatoImage));
            }
            set
            {
                if (value == null) return;
                MemoryStream ms = new MemoryStream();
                value.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp);
                _allegatoImage = ms.GetBuffer();
            }
        }

        /// <summary>
        /// Restituisce o inserisce un Arraylist di altri indirizzi
        /// </summary>
        public ArrayList ObjLocalizzazione
        {
            // Save stores this ArrayList as it is, so every element must be of a type
            // ProgettoBinder admits or the project cannot be reopened.
            get { return _ObjLocalizzazione; }
            set { _ObjLocalizzazione = value; }
        }

        /// <summary>Strati per elaborazione con il metodo del gradiente minimo
        /// </summary>
        public ClassStratiGRM[] stratiGRM
        {
            // Open keeps the existing array when the file has none and then reads Poisson and
            // Densita of every element, so a replacement array must contain no null entries.
            get { return _stratiGRM; }
            set { _stratiGRM = value; }
        }





        /// <summary>
        /// Restituisce o imposta le tracce nell'ordine in cui sono state caricate in memoria
        /// </summary>
        public List<ClassSeg2> fle
        {
            // The Count of this list selects the mode in TipoEaborazione, and Open pads fleVs2
            // with empty sets up to this Count.
            get { return _fle; }
            set { _fle = value; }
        }

        /// <summary>
        /// Restituisce o imposta le tracce filtrate
        /// </summary>
        public List<ClassSeg2> fleFiltrate
        {
            get { return _fleFiltrate; }
            set { _fleFiltrate = value; }
        }

        /// <summary>
        /// Restituisce o imposta le tracce nell'ordine in cui sono state caricate in memoria
        /// </summary>
        public List<ClassSeg2> fleVs2
        {
            get { return _fleVs2; }
            set { _fleVs2 = value; }
        }
        /// <summary>
        /// Restituisce o imposta le tracce filtrate delle onde s
        /// </summary>
        public List<ClassSeg2> fleVs2Filtrate
        {
            get { return _fleVs2Filtrate; }
            set { _fleVs2Filtrate = value; }
        }
        /// <summary>
        /// Restituisce o imposta i pick.
        /// </summary>
        public List<ClassPick> pick
        {
            get { return _pick; }
            set { _pick = value; }
        }

        /// <summary>
        /// Restituisce o imposta la velocità di propagazione delle onde nel primo strato
        /// </summary>
        public double VelocitaPrimoStrato
        {
            get { return _velocitaPrimoStrato; }
            set { _velocitaPrimoStrato = value; }
        }

        /// <summary>
        /// Restituisce o imposta la distanza tra le tracce.
        /// </summary>
        public double XY
        {
            get { return _XY; }
            set { _XY = value; }
        }

        /// <summary>
        /// Restituisce o imposta l'indicazione se si vuole o meno eliminare la componente continua delle tracce per normalizzarle
        /// </summary>
        public bool EliminaComponenteContinua;

        /// <summary>
        /// Restituisce o imposta l'indice di filtro delle tracce
        /// </summary>
        public int indexFiltro;

        public bool StimaDensitaAutomatica
        {
            get { return _stimaDensitaAutomatica; }
            set { _stimaDensitaAutomatica = value; }
        }
        /// <summary>
        /// These Dromocrone limits are not written by Save, so Open does not restore them.
        /// </summary>
        public decimal MinXDromocrone;
        public decimal MaxXDromocrone;
        public decimal StepXDromocrone;
        public decimal MinYDromocrone;
        public decimal MaxYDromocrone;
        public decimal StepYDromocrone;
        /// <summary>
        /// Array di dati che contengono le dromocrone
        /// </summary>
        public PointF[,] Diretti;
        public PointF[,] Inversi;
        /// <summary>
        /// tempo di arrivo delle onde con sorgente a destra
        /// </summary>
        public double[] ArrivoSorgenteDestra
        {
            get
            {
                return _arrvoSorgenteDestra;
            }
            set
            {
                _arrvoSorgenteDestra = value;
            }
        }
        /// <summary>
        /// Tempo di arrivo delle onde con sorgente a sinistra
        /// </summary>
        public double[] ArrivoSorgenteSinistra
        {
            get
            {
                return _arrvoSorgenteSinistra;
            }
            set
            {
                _arrvoSorgenteSinistra = value;

            }
        }

        /// <summary>
        /// Restituisce il valore dello strato to più profondo
        /// </summary>
        /// <returns></returns>
        public ENomeStrato GetStratoProfondo()
        {
            // Works on ClassPub.Progetto.Diretti rather than on this instance; a null array or any
            // other exception gives Str1, the same result as an array with no positive column.
            try
            {
                ENomeStrato stratoProfondo = ENomeStrato.Str1;
                double somma = 0;
                // Each column b is summed over its Y values, and a positive sum sets the result to
                // the enum value b + 2, so the last positive column wins: column sums 5, 0 and 2
                // give (ENomeStrato)4. Zero or negative sums never change the result.
                for (int b = 0; b <= ClassPub.Progetto.Diretti.GetUpperBound(1); b++)
                {
                    somma = 0;
                    for (int i = 0; i <= ClassPub.Progetto.Diretti.GetUpperBound(0); i++)
                    {
                        somma += ClassPub.Progetto.Diretti[i, b].Y;
                    }
                    if (somma > 0)
                    {
                        stratoProfondo = ((ENomeStrato)(b + 2));
                    }
                }
                return stratoProfondo;
            }
            catch (Exception)
            {
                return ENomeStrato.Str1;
            }
        }

        public double[] PosizioniXGeofoni
        {
            get
            {
                return _posizioniXGeofoni;
            }
            set
            {
                _posizioniXGeofoni = value;
            }
        }
        public double[] PosizioniZGeofoni
        {
            get
            {
                return _posizioniZGeofoni;
            }
            set
            {
                _posizioniZGeofoni = value;
            }
        }

        /// <summary>
        /// Resetta le tracce virando alle originali
        /// </summary>
        public void ResetTracce()
        {
            // Rebuilds the filtered list from scratch and discards any filtering already applied.
            // Each copied trace gets its own Samples array, so later filtering of the copies never
            // alters the traces in _fle. Only SAMPLE_INTERVAL and Samples are carried over to the
            // new traces.
            _fleFiltrate = new List<ClassSeg2>();
            for (int i = 0; i < _fle.Count; i++)
            {
                ClassSeg2 seg = new ClassSeg2();
                seg.Tracce = new List<ClassTracciaSeg2>();
                // A trace set whose Tracce is null is skipped entirely, so indexes in _fleFiltrate
                // then no longer match _fle: with three sets and the second null, the third set's
                // copy lands at index 1.
                if (_fle[i].Tracce != null)
                {
                    for (int j = 0; j < _fle[i].Tracce.Count; j++)
                    {
                        ClassTracciaSeg2 nt = new ClassTracciaSeg2();
                        nt.SAMPLE_INTERVAL = _fle[i].Tracce[j].SAMPLE_INTERVAL;
                        // Every trace's Samples must be non-null; otherwise reading its Length
                        // throws and the rebuild stops part-way with _fleFiltrate only partly
                        // filled.
                        nt.Samples = new double[_fle[i].Tracce[j].Samples.Length];
                        Array.Copy(_fle[i].Tracce[j].Samples, nt.Samples, _fle[i].Tracce[j].Samples.Length);
                        seg.Tracce.Add(nt);
                    }
                    _fleFiltrate.Add(seg);
                }
            }
        }

        /// <summary>
        /// Resetta le tracce virando alle originali
        /// </summary>
        public void ResetTracceVs2()
        {
            // Same copy as ResetTracce, from _fleVs2 into _fleVs2Filtrate, with the same skipping
            // of sets whose Tracce is null.
            _fleVs2Filtrate = new List<ClassSeg2>();
            for (int i = 0; i < _fleVs2.Count; i++)
            {
                ClassSeg2 seg = new ClassSeg2();
                seg.Tracce = new List<ClassTracciaSeg2>();
                if (_fleVs2[i].Tracce != null)
                {
                    for (int j = 0; j < _fleVs2[i].Tracce.Count; j++)
                    {
                        ClassTracciaSeg2 nt = new ClassTracciaSeg2();
                        nt.SAMPLE_INTERVAL = _fleVs2[i].Tracce[j].SAMPLE_INTERVAL;
                        nt.Samples = new double[_fleVs2[i].Tracce[j].Samples.Length];
                        Array.Copy(_fleVs2[i].Tracce[j].Samples, nt.Samples, _fleVs2[i].Tracce[j].Samples.Length);
                        seg.Tracce.Add(nt);
                    }
                    _fleVs2Filtrate.Add(seg);
                }
            }
        }

        /// <summary>
        /// Kept as float: Save boxes it as a float and Open unboxes it with a float cast, so
        /// changing the type would make saved values fall back to the computed or default duration.
        /// </summary>
        public float TMaxTracce
        {
            get
            {
                return _tmaxTracce;
            }
            set
            {
                _tmaxTracce = value;
            }
        }

        /// <summary>
        /// restituisce o inserisce informazioni sulla struttura eseguitrice
        /// </summary>
        public ClassDatiStudioTecnico DatiStudioTecnico
        {
            get
            {
                return _studioTecnico;
            }
            set
            {
                _studioTecnico = value;
            }
        }

        public BloccoTesto BloccoTesto
        {
            get { return _bloccoTesto; }
            set
            {
                _bloccoTesto = value;
            }
        }

        #endregion

        #region variabili

        private List<ClassSeg2> _fle;
        private List<ClassSeg2> _fleVs2;
        private List<ClassPick> _pick;
        private ClassStratiGRM[] _stratiGRM;

        /// <summary>
        /// Tracce caricate in memoria filtrate 
        /// </summary>
        private List<ClassSeg2> _fleFiltrate;
        /// <summary>
        /// Tracce caricate in memoria filtrate delle onde s
        /// </summary>
        private List<ClassSeg2> _fleVs2Filtrate;

        private byte[] _localizationImage;
        private byte[] _allegatoImage;
        private System.Collections.ArrayList _ObjLocalizzazione;
        private ClassDatiStudioTecnico _studioTecnico;
        private float _tmaxTracce;
        private BloccoTesto _bloccoTesto;
        private ETipoOnde _tipoOnde;

        double _velocitaPrimoStrato;


        ClassParametriTerreno _parametriTerreno;
        bool _criticalDistance;
        #endregion

        #region metodi

        /// <summary>
        /// Apre un file di Easywave
        /// </summary>
        /// <param name="fName"></param>
        /// <returns></returns>
        public bool Open(string fName)
        {
            // The file is opened here only to sniff its first two bytes. Exceptions from opening,
            // reading or deserializing are not caught and reach the caller, while a failed
            // decompression returns false.
            FileStream fsOpen = null;
            fsOpen = new FileStream(fName, System.IO.FileMode.Open);

            int b1 = fsOpen.ReadByte();
            int b2 = fsOpen.ReadByte();

            MemoryStream ms = null;
            // 0x1F 0x8B is the gzip signature, the format Save writes; any other start is treated
            // as an uncompressed BinaryFormatter stream.
            if (b1 == 0x1F && b2 == 0x8B)
            {
                fsOpen.Position = 0;
                // The file is closed before DecompressFile reads it again by path.
                fsOpen.Close();

                if (!DecompressFile(ref fName, ref ms))
                    return false;
            }
            else
            {
                fsOpen.Position = 0;
                ms = new MemoryStream();
                // The whole file is read into the MemoryStream's buffer, which is sized to the
                // file length, and the position is rewound for the deserializer.
                ms.SetLength(fsOpen.Length);
                fsOpen.Read(ms.GetBuffer(), 0, (Int32)fsOpen.Length);
                fsOpen.Close();
                ms.Position = 0;
            }
            BinaryFormatter BF = new BinaryFormatter();
            // The binder must be set before Deserialize. Any type Save writes into the Hashtable,
            // directly or nested, has to be listed in ProgettoBinder.Tipi or opening fails.
            BF.Binder = new ProgettoBinder();
            Hashtable ht = (Hashtable)BF.Deserialize(ms);

            // Values go into ClassPub.Progetto, so Open changes the shared project whichever
            // instance it is called on; each key must match the string Save uses exactly.
            ClassPub.Progetto.fle = (List<ClassSeg2>)ht["_fle"];
            ClassPub.Progetto.fleFiltrate = (List<ClassSeg2>)ht["_fleFiltrate"];
            // Files without S-wave sets get an empty list, and the loop pads it so fleVs2 has at
            // least as many entries as fle: three P sets and none for S yield three empty
            // ClassSeg2 entries.
            ClassPub.Progetto.fleVs2 = (List<ClassSeg2>)ht["_fleVs2"] ?? new List<ClassSeg2>();
            while (ClassPub.Progetto.fleVs2.Count < ClassPub.Progetto.fle.Count)
                ClassPub.Progetto.fleVs2.Add(new ClassSeg2());
            ClassPub.Progetto.fleVs2Filtrate = (List<ClassSeg2>)ht["_fleVs2Filtrate"];
            ClassPub.Progetto.pick = (List<ClassPick>)ht["_pick"];
            ClassPub.Progetto.PosizioniXGeofoni = (double[])ht["PosizioniXGeofoni"];
            ClassPub.Progetto.PosizioniZGeofoni = (double[])ht["PosizioniZGeofoni"];
            ClassPub.Progetto.Diretti = (PointF[,])ht["Diretti"];
            ClassPub.Progetto.Inversi = (PointF[,])ht["Inversi"];
            ClassStratiGRM[] strati = (ClassStratiGRM[])ht["stratiGRM"];
            // A file without layers keeps the seven defaults created by the constructor.
            if (strati != null)
                ClassPub.Progetto.stratiGRM = strati;
            ClassPub.Progetto.ArrivoSorgenteDestra = (double[])ht["ArrivoSorgenteDestra"];
            ClassPub.Progetto.ArrivoSorgenteSinistra = (double[])ht["ArrivoSorgenteSinistra"];
            // The image setters ignore null, so a file without images leaves those already in
            // ClassPub.Progetto.
            ClassPub.Progetto.AllegatoImage = (Bitmap)ht["AllegatoImage"];
            ClassPub.Progetto.Altitudine = (string)ht["Altitudine"];
            ClassPub.Progetto.Cantiere = (string)ht["Cantiere"];
            ClassPub.Progetto.Committente = (string)ht["Committente"];
            // Missing string or array keys just give null, but Data, VelocitaPrimoStrato and XY
            // are unboxed value types, so a file lacking any of them makes Open throw.
            ClassPub.Progetto.Data = (DateTime)ht["Data"];
            ClassPub.Progetto.Descrizione = (string)ht["Descrizione"];
            ClassPub.Progetto.Latitudine = (string)ht["Latitudine"];
            ClassPub.Progetto.LocalizationImage = (Bitmap)ht["LocalizationImage"];
            ClassPub.Progetto.Longitudine = (string)ht["Longitudine"];
            ClassPub.Progetto.Operatore = (string)ht["Operatore"];
            ClassPub.Progetto.Responsabile = (string)ht["Responsabile"];
            ClassPub.Progetto.VelocitaPrimoStrato = (double)ht["VelocitaPrimoStrato"];
            ClassPub.Progetto.Via = (string)ht["Via"];
            ClassPub.Progetto.XY = (double)ht["XY"];
            ClassPub.Progetto.ObjLocalizzazione = (ArrayList)ht["ObjLocalizzazione"];
            ClassPub.Progetto.BloccoTesto = (BloccoTesto)ht["BloccoTesto"];
            ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo = (double[][])ht["AmplificazioneTracceSingolo"];
            // The deserialized drawing options replace the instance that
            // ClassOpzioniDisegno.Istanza returns.
            ClassOpzioniDisegno.setIstanza((ClassOpzioniDisegno)ht["ClassOpzioniDisegno"]);
            // These keys are read only when present, so files written without them keep the
            // current values.
            if (ht["CalcolaCriticalDistance"] != null)
            {
                ClassPub.Progetto.CalcolaCriticalDistance = (bool)ht["CalcolaCriticalDistance"];
            }

            if (ht["ClassPub.Progetto.XMin"] != null)
            {
                // The key is the literal string "ClassPub.Progetto.XMin" that Save writes, not a
                // property path.
                ClassPub.Progetto.XMin = (double)ht["ClassPub.Progetto.XMin"];
            }
            if (ht["ClassPub.Progetto.XMax"] != null)
            {
                ClassPub.Progetto.XMax = (double)ht["ClassPub.Progetto.XMax"];
            }

            // Files without a wave type are taken as VP.
            if (ht.ContainsKey("TipoOnde"))
            {
                ClassPub.Progetto.TipoOnde = (ETipoOnde)ht["TipoOnde"];
            }
            else
            {
                ClassPub.Progetto.TipoOnde = (ETipoOnde.VP);
            }


            try
            {
                // A missing key makes the float unboxing throw, and the catch turns that into 0 to
                // trigger the fallback below.
                ClassPub.Progetto.TMaxTracce = (float)ht["TMaxTracce"];
            }
            catch (Exception)
            {
                ClassPub.Progetto.TMaxTracce = 0;
            }
            if (ClassPub.Progetto.TMaxTracce == 0)
            {
                try
                {
                    // Fallback duration is the first trace's SAMPLE_INTERVAL, converted by
                    // ClassUtility.Valr, times its sample count: if that gives 0.25 and there are
                    // 800 samples, TMaxTracce becomes 200. With no traces loaded the indexing
                    // throws and the constant 200 is used.
                    ClassPub.Progetto.TMaxTracce = (float)ClassUtility.Valr(ClassPub.Progetto.fle[0].Tracce[0].SAMPLE_INTERVAL) * ClassPub.Progetto.fle[0].Tracce[0].Samples.Length;
                }
                catch (Exception)
                {
                    ClassPub.Progetto.TMaxTracce = 200;
                }
            }

            // BloccoTesto is never left null after Open, even for files that lack it.
            if (ClassPub.Progetto.BloccoTesto == null)
                ClassPub.Progetto.BloccoTesto = new BloccoTesto();

            // qui verifica che i parametri di poisson e densità siano allineati con il codice
            for (int i = 0; i < ClassPub.Progetto.stratiGRM.Length; i++)
            {
                // A zero Poisson ratio or density is replaced with 0.35 and 1800, the defaults
                // ClassStratiGRM itself starts with; the Poisson getter's clamp keeps 0 as it is.
                if (ClassPub.Progetto.stratiGRM[i].Poisson == 0)
                {
                    ClassPub.Progetto.stratiGRM[i].Poisson = 0.35;
                }
                if (ClassPub.Progetto.stratiGRM[i].Densita == 0)
                {
                    ClassPub.Progetto.stratiGRM[i].Densita = 1800;
                }
            }
            // A colour whose ARGB value is 0, such as Color.Empty, has Name "0"; such a colour is
            // replaced with gray.
            if (ClassOpzioniDisegno.Istanza().ColoreSemionda.Name == "0")
                ClassOpzioniDisegno.Istanza().ColoreSemionda = Color.Gray;
            ms.Close();
            return true;
        }

        /// <summary>
        /// Binds only the types that Save writes into a project file; any other type in the file
        /// stops the opening with an exception. Assembly names, also those of generic arguments,
        /// are not compared, so files written by other versions still open.
        /// </summary>
        private sealed class ProgettoBinder : SerializationBinder
        {
            /// <summary>
            /// Every type that can appear in a saved graph must be listed here, including closed
            /// generic lists and the string comparer a Dictionary&lt;string, string&gt; serializes
            /// with it. Entries are matched by FullName with the assembly parts removed.
            /// </summary>
            private static readonly Type[] Tipi = { typeof(Hashtable), typeof(ArrayList), typeof(Bitmap), typeof(Color), typeof(PointF),
                typeof(List<ClassSeg2>), typeof(ClassSeg2), typeof(ClassDRMSara), typeof(List<ClassTracciaSeg2>), typeof(ClassTracciaSeg2),
                typeof(Dictionary<string, string>), EqualityComparer<string>.Default.GetType(), typeof(KeyValuePair<string, string>),
                typeof(List<ClassPick>), typeof(ClassPick), typeof(List<Node>), typeof(Node), typeof(ENomeStrato), typeof(List<double>),
                typeof(ClassStratiGRM), typeof(BloccoTesto), typeof(ClassDatiStudioTecnico), typeof(ClassOpzioniDisegno),
                typeof(EEvidenziaOnda), typeof(ETipoOnde) };

            /// <summary>
            /// The assemblyName argument is ignored; the loop compares the stripped name against
            /// each listed type in turn and returns the first match.
            /// </summary>
            public override Type BindToType(string assemblyName, string typeName)
            {
                string nome = SenzaAssembly(typeName);
                foreach (Type t in Tipi)
                    if (SenzaAssembly(t.FullName) == nome)
                        return t;
                throw new SerializationException("Tipo non consentito: " + typeName);
            }

            private static string SenzaAssembly(string nome)
            {
                // Removes each ", " and the text after it up to the next bracket, which also drops
                // assembly qualifiers inside generic arguments: "X.Y`1[[A.B, Asm,
                // Culture=neutral]]" becomes "X.Y`1[[A.B]]", and a plain "A.B" stays unchanged.
                return Regex.Replace(nome, @", [^\[\]]*", "");
            }
        }

        /// <summary>
        ///  Decomprime un file gz
        ///  </summary>
        /// <param name="inputFileName">File Path</param>
        public static bool DecompressFile(ref string inputFileName, ref MemoryStream mem)
        {
            try
            {
                // The whole file is loaded into memory. The ref name is not changed, and mem is
                // replaced only on success.
                byte[] lines = File.ReadAllBytes(inputFileName);
                MemoryStream fsin = new MemoryStream(lines);

                GZipStream gzip = new
                    GZipStream(fsin,
                     CompressionMode.Decompress);
                byte[] b = new byte[4];
                // The output size comes from the gzip trailer's 4-byte length field. It sits at
                // Length - 5 rather than Length - 4 because ConvertToByteArray writes one extra
                // zero byte after the compressed data, so a 101-byte file holds its length field
                // in bytes 96 to 99.
                fsin.Position = fsin.Length - 5;
                fsin.Read(b, 0, 4);
                Int32 i = BitConverter.ToInt32(b, 0);
                fsin.Position = 0;
                // A negative size makes this allocation throw, and the method then returns false.
                byte[] decompressedBytes = new byte[i];

                // use GZipStream to read compressed data,
                // and write out the original byte values 
                int letti = 0;
                // GZipStream.Read may return fewer bytes than asked, so reading repeats until the
                // announced size is reached. A 0 return ends the loop early and leaves the rest of
                // the array zero.
                while (letti < i)
                {
                    int n = gzip.Read(decompressedBytes, letti, i - letti);
                    if (n == 0)
                        break;
                    letti += n;
                }
                gzip.Dispose();
                fsin.Dispose();


                // The returned stream starts at position 0 over exactly the decompressed bytes.
                mem = new MemoryStream(decompressedBytes);

                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        public void Save(string fName)
        {
            // Hashtable.Add throws on a repeated key, so every key here must be unique, and each
            // must match the string Open looks up. Every stored value, nested objects included, is
            // serialized, so its type must be serializable and, to be read back, listed in
            // ProgettoBinder.
            Hashtable ht = new Hashtable();
            ht.Add("_fle", ClassPub.Progetto.fle);
            ht.Add("_fleFiltrate", ClassPub.Progetto.fleFiltrate);
            ht.Add("_fleVs2", ClassPub.Progetto.fleVs2);
            ht.Add("_fleVs2Filtrate", ClassPub.Progetto.fleVs2Filtrate);
            ht.Add("_pick", ClassPub.Progetto.pick);
            ht.Add("PosizioniXGeofoni", ClassPub.Progetto.PosizioniXGeofoni);
            ht.Add("PosizioniZGeofoni", ClassPub.Progetto.PosizioniZGeofoni);
            ht.Add("Diretti", ClassPub.Progetto.Diretti);
            ht.Add("Inversi", ClassPub.Progetto.Inversi);
            ht.Add("stratiGRM", ClassPub.Progetto.stratiGRM);
            ht.Add("ArrivoSorgenteDestra", ClassPub.Progetto.ArrivoSorgenteDestra);
            ht.Add("ArrivoSorgenteSinistra", ClassPub.Progetto.ArrivoSorgenteSinistra);
            ht.Add("AllegatoImage", ClassPub.Progetto.AllegatoImage);
            ht.Add("Altitudine", ClassPub.Progetto.Altitudine);
            ht.Add("Cantiere", ClassPub.Progetto.Cantiere);
            ht.Add("Committente", ClassPub.Progetto.Committente);
            ht.Add("Data", ClassPub.Progetto.Data);
            ht.Add("Descrizione", ClassPub.Progetto.Descrizione);
            ht.Add("Latitudine", ClassPub.Progetto.Latitudine);
            ht.Add("LocalizationImage", ClassPub.Progetto.LocalizationImage);
            ht.Add("Longitudine", ClassPub.Progetto.Longitudine);
            ht.Add("Operatore", ClassPub.Progetto.Operatore);
            ht.Add("Responsabile", ClassPub.Progetto.Responsabile);
            ht.Add("VelocitaPrimoStrato", ClassPub.Progetto.VelocitaPrimoStrato);
            ht.Add("Via", ClassPub.Progetto.Via);
            ht.Add("XY", ClassPub.Progetto.XY);
            ht.Add("ObjLocalizzazione", ClassPub.Progetto.ObjLocalizzazione);
            ht.Add("DatiStudioTecnico", ClassPub.Progetto.DatiStudioTecnico);
            // Stored boxed as float, matching the float cast in Open.
            ht.Add("TMaxTracce", ClassPub.Progetto.TMaxTracce);
            ht.Add("BloccoTesto", ClassPub.Progetto.BloccoTesto);

            ht.Add("AmplificazioneTracceSingolo", ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo);
            ht.Add("ClassOpzioniDisegno", ClassOpzioniDisegno.Istanza());
            ht.Add("CalcolaCriticalDistance", ClassPub.Progetto.CalcolaCriticalDistance);
            ht.Add("ClassPub.Progetto.XMin", ClassPub.Progetto.XMin);
            ht.Add("ClassPub.Progetto.XMax", ClassPub.Progetto.XMax);
            ht.Add("TipoOnde", ClassPub.Progetto.TipoOnde);

            MemoryStream mem = new MemoryStream();
            BinaryFormatter BF = new BinaryFormatter();
            BF.Serialize(mem, ht);
            // A failed compression or write returns false and is raised here as IOException;
            // errors from BF.Serialize propagate before this point.
            if (!CompressFile(ref mem, ref fName))
                throw new IOException("Impossibile salvare il file " + fName);
            mem.Close();

        }

        /// <summary>
        ///  Comprime un file qualsiasi
        ///  </summary>
        /// <param name="inputFileName">File Path</param>
        public static bool CompressFile(ref MemoryStream mem, ref string Outfile)
        {
            try
            {
                // Rewinds the serialized stream, copies it whole into an array, compresses it and
                // writes the file in one call, replacing any existing file; any exception gives
                // false.
                mem.Position = 0;
                String FileName = Path.GetFileName(Outfile);
                Byte[] bin = new Byte[mem.Length];
                mem.Read(bin, 0, (int)mem.Length);
                byte[] buffer = ConvertToByteArray(bin);

                File.WriteAllBytes(Outfile, buffer);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        public static Byte[] ConvertToByteArray(byte[] source)
        {
            MemoryStream memStream = new MemoryStream();
            // leaveOpen is true, so disposing the GZipStream flushes the remaining compressed data
            // and the gzip trailer while leaving memStream readable.
            GZipStream output = new GZipStream(memStream,
                   CompressionMode.Compress, true);

            output.Write(source, 0, source.Length);
            output.Dispose();
            memStream.Position = 0;

            // The array is one byte longer than the compressed data, so the written file ends with
            // a zero byte after the gzip trailer; DecompressFile reads the length field at Length
            // - 5 to match.
            byte[] bytes = new byte[memStream.Length + 1];
            memStream.Read(bytes, 0, bytes.Length);
            memStream.Dispose();

            return bytes;
        }

        public int Trasparenza = 100;

        /// <summary>
        /// XMin and XMax are stored by Save and restored by Open when their keys are present.
        /// </summary>
        public double XMin;
        public double XMax;

        double _XY;

        bool _stimaDensitaAutomatica = false;

        #endregion
    }
}
