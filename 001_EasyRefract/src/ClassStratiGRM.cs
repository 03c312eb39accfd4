/*
 * Serializable data for one GRM layer: the Vg, Zg and Xg arrays, scalar values, a Poisson ratio
 * clamped on read, a density, a display colour and a pattern image kept as BMP bytes, plus a
 * velocity-based density estimate. ClassProgetto holds seven of these and saves them with
 * BinaryFormatter.
 */
using System;
using System.Drawing;
using System.IO;

namespace EasyRefract
{
    /// <summary>
    /// BinaryFormatter stores the private fields by name, so renaming or retyping any of them
    /// breaks reading projects already saved. ProgettoBinder lists this type, which allows Open to
    /// create it.
    /// </summary>
    [Serializable]
    class ClassStratiGRM
    {
        #region campi

        private double[] _Vg;
        private double _TG;
        private double[] _Zg;
        private double[] _Xg;
        private double _Vn;
        private byte[] _retino;
        private double _vs;
        private double _G0;
        private double _Ed;
        private double _M0;
        private double _Ey;
        private string _descrizione;
        private int _coloreTexture;
        private ENomeStrato _stratoID = ENomeStrato.Str2;
        private Color _colore = Color.White;
        /// <summary>
        /// 0.35 and 1800 are the same values ClassProgetto.Open substitutes when a loaded layer has
        /// 0.
        /// </summary>
        private double _poisson = 0.35;
        private double _densita = 1800;

        /// <summary>
        /// One static generator is shared by all instances, so layers created in quick succession
        /// still get different colours.
        /// </summary>
        private static Random _rnd = new Random();

        #endregion

        #region costruttore

        public ClassStratiGRM()
        {
            // Next(255) excludes its bound, so each component lies in 0 to 254, and alpha stays
            // 255.
            _colore = Color.FromArgb(_rnd.Next(255), _rnd.Next(255), _rnd.Next(255));
        }

        #endregion

        #region proprietà

        public ENomeStrato StratoID
        {
            get { return _stratoID; }
            set { _stratoID = value; }
        }

        public double[] Vg
        {
            get { return _Vg; }
            set { _Vg = value; }
        }

        public double TG
        {
            get { return _TG; }
            set { _TG = value; }
        }

        public double[] Zg
        {
            get { return _Zg; }
            set { _Zg = value; }
        }

        public double[] Xg
        {
            get { return _Xg; }
            set { _Xg = value; }
        }

        public double Vn
        {
            get { return _Vn; }
            set { _Vn = value; }
        }

        /// <summary>
        /// Restituisce o imposta il coefficiente di Poisson, limitato fra 0 e 0.5
        /// </summary>
        public double Poisson
        {
            get
            {
                // The getter clamps into [0, 0.5] and writes the clamped value back: setting 0.7
                // reads as 0.5 and leaves 0.5 stored, while -0.1 becomes 0.
                if (_poisson < 0)
                    _poisson = 0;
                if (_poisson > 0.5)
                    _poisson = 0.5;
                return _poisson;
            }
            set { _poisson = value; }
        }

        public double Densita
        {
            get { return _densita; }
            set { _densita = value; }
        }

        public double Vs
        {
            get
            {
                try
                {
                    return _vs;
                }
                catch (Exception)
                {
                    return 0;
                }
            }
            set { _vs = value; }
        }

        public double G0
        {
            get
            {
                try
                {
                    return _G0;
                }
                catch (Exception)
                {
                    return 0;
                }
            }
            set { _G0 = value; }
        }

        public double Ed
        {
            get
            {
                try
                {
                    return _Ed;
                }
                catch (Exception)
                {
                    return 0;
                }
            }
            set { _Ed = value; }
        }

        public double M0
        {
            get
            {
                try
                {
                    return _M0;
                }
                catch (Exception)
                {
                    return 0;
                }
            }
            set { _M0 = value; }
        }

        public double Ey
        {
            get
            {
                try
                {
                    return _Ey;
                }
                catch (Exception)
                {
                    return 0;
                }
            }
            set { _Ey = value; }
        }

        public string Descrizione
        {
            get { return _descrizione; }
            set { _descrizione = value; }
        }

        public Color Colore
        {
            get { return _colore; }
            set { _colore = value; }
        }

        public Bitmap Retino
        {
            get
            {
                if (_retino == null)
                    return null;

                return new Bitmap(new MemoryStream(_retino));
            }
            set
            {
                // Unlike the image setters in ClassProgetto, null here clears the pattern.
                if (value == null)
                {
                    _retino = null;
                    return;
                }
                MemoryStream ms = new MemoryStream();
                value.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp);
                _retino = ms.GetBuffer();
            }
        }

        public int ColoreTexture
        {
            get { return _coloreTexture; }
            set { _coloreTexture = value; }
        }

        #endregion

        #region metodi

        /// <summary>
        /// Restituisce la densità stimata dalla velocità
        /// </summary>
        public double DensitaAutomatica(double vel)
        {
            // Depends only on vel and computes 0.51 · vel^0.19 · 1000, so vel = 1000 gives about
            // 0.51 · 3.715 · 1000 ≈ 1895. vel = 0 gives 0, and a negative vel gives NaN.
            return 0.51 * Math.Pow(vel, 0.19) * 1000;
        }

        #endregion
    }
}
