/*
 * Holds soil-category reference data and derives geotechnical values for each layer from seismic
 * velocities. The constructor fills Tc with seven category records. CalcolaParametriGeotecnici
 * then walks the depth, density, S-wave and P-wave arrays index by index. For each layer it stores
 * the moduli, Poisson ratio and NSPT/Qc estimates in ValoriStrati, using the enum choices already
 * held on that layer. Clone and Equals both binary-serialize the whole object, so every nested
 * type must stay [Serializable].
 */
using System;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;

namespace EasyRefract
{
    /// <summary>
    /// Clone and Equals serialize the entire instance, including ProvaXCat, Tc and ValoriStrati, so
    /// any field added here must also be of a serializable type.
    /// </summary>
    [Serializable]
    public class ClassParametriTerreno : ICloneable
    {
        /// <summary>
        /// Backing value for the read-only CategoriaSuolo property; it stays null until something
        /// assigns it.
        /// </summary>
        private string CategoriaCalc;

        public enum BaseCalcolo
        {
            vs30 = 1,
            Nstp = 2,
            Cu = 3
        }

        public enum ECompGranul
        {
            LimiArgille = 1,
            Sabbie = 2,
            SabbieEGhiaie = 3,
        }

        public enum EFattoreEta
        {
            Olocenici = 1,
            Pleistocenici = 2
        }

        public enum ETerrenoQC
        {
            Alluvionale = 1,
            Pleistocenica = 2,
            AlluvionalePleistocenica = 3
        }

        [Serializable]
        public struct MinMax
        {
            public double Min;
            public double Max;
        }

        /// <summary>
        /// Marked [Serializable] because it is reached through ProvaXCat when Clone or Equals
        /// serializes the parent.
        /// </summary>
        [Serializable]
        public struct ProvaCategoriaSuolo
        {
            public int ID;
            public string SiglaProva;

            public string[] Descrizione;
            public object Data;
            public string Pers0;
            public float[] CoefCorrelazione;
            public float[] z;
            public float[] NColpi;
            public float[] Tipo;
            public string[] TipoDescrizione;

            public float[] Nspt;
            public float[] VS;
            public float[] Cu;
            public float[] IndiceOthaGoto;
            public float[] pers2;
            public float[] pers4;
            public float[] pers5;
            public int BetaOthaIndex;
            public float BetaOthaValore;
            public int ArrotondareNspt;

            public float vs30;
            public float Nspt30;
            public float cu30;

            public float Pers12;
            public float Pers13;
            public float Pers14;

            public int PossibileTipoE;
            public int StimaCategoria;
            public string CategoriaSuolo;

            public int IndiceStrumento;
            public float PassoSrumento;

            public bool Selected;

            public int ParamGeotecAssegnati;
        }

        /// <summary>
        /// One category row of Tc. The bounds for vs30, Nstp and Cu are held as MinMax pairs, and
        /// Profondita carries a thickness taken from the description.
        /// </summary>
        [Serializable]
        public struct TipoTerreno
        {
            public string Categoria;
            public string Descrizione;
            public MinMax vs30;
            public MinMax Nstp;
            public MinMax Cu;
            public double Profondita;
        }

        public ProvaCategoriaSuolo[] ProvaXCat;

        public TipoTerreno[] Tc;

        public float ProfonditaPianoPosa;

        [Serializable]
        public class ClassValoriGeotecniciTerreno
        {
            public double Poisson;
            public double DeformazioneTaglio;
            public double CompressibilitaVolumetica;
            public double ModuloEdometrico;
            public double ModuloYoung;
            public ECompGranul AlfaNSPT;
            public EFattoreEta BetaNSPT;
            public double NSPT;
            public ETerrenoQC BetaQc;
            public double Qc;

            /// <summary>
            /// A value of -1 marks a quantity that has not been computed yet. The enum fields
            /// default to their first members, and getNSPT and getQc use them unless they are
            /// changed before the calculation.
            /// </summary>
            public ClassValoriGeotecniciTerreno()
            {
                Poisson = -1;
                DeformazioneTaglio = -1;
                CompressibilitaVolumetica = -1;
                ModuloEdometrico = -1;
                ModuloYoung = -1;
                AlfaNSPT = ECompGranul.LimiArgille;
                BetaNSPT = EFattoreEta.Olocenici;
                NSPT = -1;
                BetaQc = ETerrenoQC.Alluvionale;
                Qc = -1;
            }
        }

        /// <summary>
        /// One entry per layer, index-aligned with the z, Densita, vs and vp arrays passed to
        /// CalcolaParametriGeotecnici.
        /// </summary>
        public ClassValoriGeotecniciTerreno[] ValoriStrati;

        #region Inizializzazione

        public string CategoriaSuolo
        {
            get
            {
                return CategoriaCalc;
            }
        }

        /// <summary>
        /// Tc is populated at construction, so every instance starts with the seven category rows.
        /// </summary>
        public ClassParametriTerreno()
        {
            LoadTerrenoCategoria();
        }

        /// <summary>
        /// Calling this again replaces Tc with a fresh array and discards any edits made to the
        /// previous rows.
        /// </summary>
        public void LoadTerrenoCategoria()
        {
            Tc = new TipoTerreno[7];
            Tc[0].Categoria = "A";
            Tc[0].Descrizione = "Ammassi rocciosi affioranti o terreni molto rigidi caratterizzati da valori di Vs,30 superiori a 800 m/s, eventualmente comprendenti in superficie uno strato di alterazione, con uno spessore massimo pari a 3m";
            // A Max of 0 is stored where the description gives no upper limit, as for A's vs30 and
            // B's Nstp and Cu. Both bounds are 0 where the description gives no threshold for that
            // measure, as for E and S2. A 0 here therefore cannot be read as a real bound.
            Tc[0].vs30.Min = 800;
            Tc[0].vs30.Max = 0;
            Tc[0].Nstp.Min = 0;
            Tc[0].Nstp.Max = 0;
            Tc[0].Cu.Min = 0;
            Tc[0].Cu.Max = 0;
            // Matches the 3 m weathered layer in A's description; E likewise stores the 20 m from
            // its own description.
            Tc[0].Profondita = 3;



            Tc[1].Categoria = "B";
            Tc[1].Descrizione = "Rocce tenere e depositi di terreni a grana grossa molto addensati o terreni a grana fina molto consistenti con spessori superiori a 30 m, caratterizzati da un graduale miglioramento delle proprietà meccaniche con la profondità e da valori di Vs,30 compresi tra 360 m/s e 800 m/s (ovvero NSPT,30 > 50 nei terreni a grana grossa e cu,30 > 250 kPa nei terreni a grana fina).";
            Tc[1].vs30.Min = 360;
            Tc[1].vs30.Max = 800;
            Tc[1].Nstp.Min = 50;
            Tc[1].Nstp.Max = 0;
            Tc[1].Cu.Min = 250;
            Tc[1].Cu.Max = 0;
            Tc[1].Profondita = 0;

            Tc[2].Categoria = "C";
            Tc[2].Descrizione = "Depositi di terreni a grana grossa mediamente addensati o terreni a grana fina mediamente consistenti con spessori superiori a 30 m, caratterizzati da un graduale miglioramento delle proprietà meccaniche con la profondità e da valori di Vs,30 compresi tra 180 m/s e 360 m/s (ovvero 15 < NSPT,30 < 50 nei terreni a grana grossa e 70 < cu,30 < 250 kPa nei terreni a grana fina).";
            Tc[2].vs30.Min = 180;
            Tc[2].vs30.Max = 360;
            Tc[2].Nstp.Min = 15;
            Tc[2].Nstp.Max = 50;
            Tc[2].Cu.Min = 70;
            Tc[2].Cu.Max = 250;
            Tc[2].Profondita = 0;

            Tc[3].Categoria = "D";
            Tc[3].Descrizione = "Depositi di terreni a grana grossa scarsamente addensati o di terreni a grana fina scarsamente consistenti, con spessori superiori a 30 m, caratterizzati da un graduale miglioramento delle proprietà meccaniche con la profondità e da valori di Vs,30 inferiori a 180 m/s (ovvero NSPT,30 < 15 nei terreni a grana grossa e cu,30 < 70 kPa nei terreni a grana fina).";
            Tc[3].vs30.Min = 0;
            Tc[3].vs30.Max = 180;
            Tc[3].Nstp.Min = 0;
            Tc[3].Nstp.Max = 15;
            Tc[3].Cu.Min = 0;
            Tc[3].Cu.Max = 70;
            Tc[3].Profondita = 0;

            Tc[4].Categoria = "E";
            Tc[4].Descrizione = "Terreni dei sottosuoli di tipo C o D per spessore non superiore a 20 m, posti sul substrato di riferimento (con Vs > 800 m/s).";
            Tc[4].vs30.Min = 0;
            Tc[4].vs30.Max = 0;
            Tc[4].Nstp.Min = 0;
            Tc[4].Nstp.Max = 0;
            Tc[4].Cu.Min = 0;
            Tc[4].Cu.Max = 0;
            Tc[4].Profondita = 20;

            Tc[5].Categoria = "S1";
            Tc[5].Descrizione = "Depositi di terreni caratterizzati da valori di Vs,30 inferiori a 100 m/s (ovvero 10 < cu,30 < 20 kPa), che includono uno strato di almeno 8 m di terreni a grana fina di bassa consistenza, oppure che includono almeno 3 m di torba o di argille altamente organiche.";
            Tc[5].vs30.Min = 0;
            Tc[5].vs30.Max = 100;
            Tc[5].Nstp.Min = 0;
            Tc[5].Nstp.Max = 0;
            Tc[5].Cu.Min = 10;
            Tc[5].Cu.Max = 20;
            Tc[5].Profondita = 0;

            Tc[6].Categoria = "S2";
            Tc[6].Descrizione = "Depositi di terreni suscettibili di liquefazione, di argille sensitive o qualsiasi altra categoria di sottosuolo non classificabile nei tipi precedenti.";
            Tc[6].vs30.Min = 0;
            Tc[6].vs30.Max = 0;
            Tc[6].Nstp.Min = 0;
            Tc[6].Nstp.Max = 0;
            Tc[6].Cu.Min = 0;
            Tc[6].Cu.Max = 0;
            Tc[6].Profondita = 0;
        }

        /// <summary>
        /// The caller must set AlfaNSPT, BetaNSPT and BetaQc on existing ValoriStrati entries
        /// before calling, because the NSPT and Qc results depend on them.
        /// </summary>
        public void CalcolaParametriGeotecnici(float[] z, float[] Densita, float[] vs, float[] vp)
        {
            // The array is sized from z only when it is first created. Later calls keep the old
            // length, so all four input arrays must have at least ValoriStrati.Length entries, or
            // indexing throws.
            if (ValoriStrati == null)
            {
                ValoriStrati = new ClassValoriGeotecniciTerreno[z.Length]; 
            }
            for (int i = 0; i < ValoriStrati.Length; i++)
            {
                // Existing entries are reused rather than replaced, which preserves their enum
                // choices across recalculations.
                if (ValoriStrati[i] == null)
                {
                    ValoriStrati[i] = new ClassValoriGeotecniciTerreno(); 
                }
                ValoriStrati[i].Poisson = CoefficientePoisson(vs[i], vp[i]);
                ValoriStrati[i].DeformazioneTaglio = ModuloDeformazioneTaglio(Densita[i], vs[i]);
                ValoriStrati[i].CompressibilitaVolumetica = ModuloCompressibilitaVolumetrica(Densita[i], vs[i], vp[i]);
                ValoriStrati[i].ModuloEdometrico = ModuloEdometrico(Densita[i], vp[i]);
                ValoriStrati[i].ModuloYoung = ModuloYoung(Densita[i], vs[i], vp[i]);
                ValoriStrati[i].NSPT = getNSPT(vs[i], z[i], ValoriStrati[i].AlfaNSPT, ValoriStrati[i].BetaNSPT);
                ValoriStrati[i].Qc = getQc(vs[i], ValoriStrati[i].BetaQc);
            }
        }

        /// <summary>
        /// Funzione per il calcolo del coefficiente di Poisson [v]
        /// </summary>
        /// <param name="vs">Velocità onde S [m/sec]</param>
        /// <param name="vp">Velocità onde P [m/sec]</param>
        /// <returns></returns>
        public double CoefficientePoisson(double vs, double vp)
        {
            // Example: vp = 2·vs gives vpvs = 4, UP = 1 and DOWN = 3, so the result is 1/3. When
            // vp equals vs, DOWN is 0 and the double division returns an infinity instead of
            // throwing.
            double vpvs = Math.Pow(vp / vs, 2);
            double UP = (0.5 * vpvs) - 1;
            double DOWN = vpvs - 1;
            return UP / DOWN;
        }

        public double ModuloDeformazioneTaglio(double Densita, double vs)
        {
            // Density times vs squared, divided by 1000. For example, Densita 2000 and vs 200 give
            // 2000·40000/1000 = 80000.
            return (Densita * Math.Pow(vs, 2)) / 1000;
        }

        public double ModuloCompressibilitaVolumetrica(double Densita, double vs, double vp)
        {
            // The same scaling applied to vp² − 4/3·vs², so the result falls below the edometric
            // value whenever vs is non-zero.
            return (Densita * ((Math.Pow(vp, 2)) - ((4.0 / 3.0) * Math.Pow(vs, 2)))) / 1000;
        }

        public double ModuloEdometrico(double Densita, double vp)
        {
            return (Densita * Math.Pow(vp, 2)) / 1000;
        }

        /// <summary>
        /// Computed as 2·G·(1+ν), where G is the shear modulus. For example, Densita 2000, vs 200
        /// and vp 400 give ν = 1/3 and 2·80000·4/3 ≈ 213333.
        /// </summary>
        public double ModuloYoung(double Densita, double vs, double vp)
        {
            double v = CoefficientePoisson(vs, vp);
            double d = Densita;
            return (2 * d * Math.Pow(vs, 2) * (1 + v)) / 1000;
        }

        /// <summary>
        /// Inverse of CoefficientePoisson for vs. With ν = 1/3, (1/3)/(4/3) = 0.25, its square root
        /// is 0.5, and the result is vs = vp/2.
        /// </summary>
        public double Vs(double vp, double coefficientePoisson)
        {
            double UP = 1 - (2 * coefficientePoisson);
            double DOWN = 2 - (2 * coefficientePoisson);
            return vp * Math.Sqrt(UP / DOWN);
        }

        /// <summary>
        /// Inverse of CoefficientePoisson for vp. With ν = 1/3, (−4/3)/(−1/3) = 4, its square root
        /// is 2, and the result is vp = 2·vs. At ν = 0.5 the denominator is 0 and the result is not
        /// finite.
        /// </summary>
        public double Vp(double vs, double coefficientePoisson)
        {
            double UP = (2 * coefficientePoisson) - 2;
            double DOWN = (2 * coefficientePoisson) - 1;

            return vs * Math.Sqrt(UP / DOWN);
        }

        /// <summary>
        /// Returns an empty string for an enum value outside the three named members;
        /// getNameFattoreEta and getNameTerrenoQc do the same.
        /// </summary>
        public static string getNameCompGranul(ECompGranul Tipo)
        {
            switch (Tipo)
            {
                case ECompGranul.LimiArgille:
                    return "Limi e argille";
                case ECompGranul.Sabbie:
                    return "Sabbie";
                case ECompGranul.SabbieEGhiaie:
                    return "Sabbie e ghiaie";
                default:
                    return "";
            }
        }

        public static string getNameFattoreEta(EFattoreEta FattoreEta)
        {
            switch (FattoreEta)
            {
                case EFattoreEta.Olocenici:
                    return "Depositi recenti OLOCENICI";
                case EFattoreEta.Pleistocenici:
                    return "Depositi del terziario PLEISTOCENICI";
                default:
                    return "";
            }
        }

        /// <summary>
        /// Vs is divided by the product of a fixed scale, the age and grain factors chosen below,
        /// and (z/0.303) raised to 0.193. That ratio is then raised to 1/0.173.
        /// </summary>
        public float getNSPT(float Vs, float z, ECompGranul Tipo, EFattoreEta FattoreEta)
        {
            float CompGranul = 0;
            float Post = 0;

            // An enum value outside the listed cases leaves CompGranul or Post at 0. The divisor
            // then becomes 0 and the result is not finite.
            switch (Tipo)
            {
                case ECompGranul.LimiArgille:
                    CompGranul = 1;
                    break;
                case ECompGranul.Sabbie:
                    CompGranul = 1.09f;
                    break;
                case ECompGranul.SabbieEGhiaie:
                    CompGranul = 1.19f;
                    break;
            }
            switch (FattoreEta)
            {
                case EFattoreEta.Olocenici:
                    Post = 1;
                    break;
                case EFattoreEta.Pleistocenici:
                    Post = 1.303f;
                    break;
            }

            // Example: LimiArgille, Olocenici and z = 0.303 make the depth term 1 and the divisor
            // 54.33, so Vs = 54.33 gives NSPT = 1. A depth of z = 0 also makes the divisor 0.
            return (float)Math.Pow(((float)(Vs / (54.33 * Post * CompGranul * Math.Pow((z / 0.303), 0.193)))), (1 / 0.173));
        }

        public static string getNameTerrenoQc(ETerrenoQC Tipo)
        {
            switch (Tipo)
            {
                case ETerrenoQC.Alluvionale:
                    return "Alluvionale";
                case ETerrenoQC.Pleistocenica:
                    return "Pleistocenica";
                case ETerrenoQC.AlluvionalePleistocenica:
                    return "Alluvionale Pleistocenica";
                default:
                    return "";
            }
        }

        /// <summary>
        /// The pair a, b is picked from the soil type, and the result is (Vs/a)^(1/b)·1000. An
        /// unlisted type leaves a and b at 0, which makes the result not finite.
        /// </summary>
        public float getQc(float Vs, ETerrenoQC Tipo)
        {
            float a = 0;
            float b = 0;
            switch (Tipo)
            {
                case ETerrenoQC.Alluvionale:
                    a = (float)211.2;
                    b = (float)0.199;
                    break;
                case ETerrenoQC.Pleistocenica:
                    a = (float)193;
                    b = (float)0.315;
                    break;
                case ETerrenoQC.AlluvionalePleistocenica:
                    a = (float)211.2;
                    b = (float)0.231;
                    break;
            }
            // Example: Alluvionale with Vs = 211.2 makes the base 1, so the result is 1000. Note
            // that 1/b is evaluated in float before it is widened to double.
            return (float)(Math.Pow((double)(Vs / a), (double)(1 / b))) * 1000;
        }
        #endregion

        #region ICloneable Members

        /// <summary>
        /// Produces a deep copy by serializing and deserializing the whole object graph, so arrays
        /// and nested layer objects become new instances. The caller must cast the returned object.
        /// </summary>
        public object Clone()
        {

            using (MemoryStream ms = new MemoryStream())
            {
                BinaryFormatter formatter = new BinaryFormatter(null,
                   new System.Runtime.Serialization.StreamingContext(System.Runtime.Serialization.StreamingContextStates.Clone));
                formatter.Serialize(ms, this);
                // The stream is rewound because Serialize leaves its position at the end, and
                // Deserialize reads from the current position.
                ms.Seek(0, SeekOrigin.Begin);
                return formatter.Deserialize(ms);
            }
        }

        /// <summary>
        /// Two instances are equal only when their serialized byte streams match exactly, which
        /// compares every serialized field, nested arrays included.
        /// </summary>
        public override bool Equals(object obj)
        {
            // The GetType comparison requires identical runtime types, so an instance of a derived
            // type never equals a base instance.
            if (obj == null || !GetType().Equals(obj.GetType()))
            {
                return false;
            }
            else
            {
                ClassParametriTerreno impact = (ClassParametriTerreno)obj;

                BinaryFormatter bf = new BinaryFormatter();
                MemoryStream ms1 = new MemoryStream(), ms2 = new MemoryStream();
                bf.Serialize(ms1, this);
                bf.Serialize(ms2, impact);
                byte[] bytes1 = ms1.ToArray();
                byte[] bytes2 = ms2.ToArray();

                bool bReturn = true;
                if (bytes1.Length != bytes2.Length)
                {
                    return false;
                }
                for (int i = 0; i < bytes1.Length; i++)
                {
                    if (bytes1[i] != bytes2[i])
                    {
                        return false;
                    }
                }
                return bReturn;
            }

        }
        #endregion
    }
}
