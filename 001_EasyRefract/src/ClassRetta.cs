using System;
using System.Drawing;

namespace EasyRefract
{
    internal class ClassRetta
    {
        #region campi

        public const int GRIPSIZE = 8;

        private PointF _p0_pix;
        private PointF _p1_pix;
        private PointF _p0_user;
        private PointF _p1_user;

        private int _stratoID;
        private Color _colore;

        private bool _selected;
        private Pen _pen;

        #endregion campi

        #region costruttori

        public ClassRetta()
        {
            _p0_pix = new Point();
            _p1_pix = new Point();
            _p0_user = new Point();
            _p1_user = new Point();
            _stratoID = 0;
            _colore = Color.Black;
            _selected = false;
        }

        #endregion costruttori

        #region proprietà

        /// <summary>
        /// Restituisce o imposta l'indicazione se la retta è o meno stata selezionata
        /// </summary>
        public bool Selected
        {
            get
            {
                return _selected;
            }
            set
            {
                _selected = value;
            }
        }
        /// <summary>
        /// Restituisce o imposta il colore della retta
        /// </summary>
        public Color Colore
        {
            get
            {
                return _colore;
            }
            set
            {
                _colore = value;
            }
        }

        /// <summary>
        /// Restistuisce o imposta il punto iniziale di una retta in pixel
        /// </summary>
        public PointF P0_pix
        {
            get
            {
                return _p0_pix;
            }
            set
            {
                _p0_pix = value;
            }
        }

        /// <summary>
        /// Restistuisce o imposta il punto finale di una retta in pixel
        /// </summary>
        public PointF P1_pix
        {
            get
            {
                return _p1_pix;
            }
            set
            {
                _p1_pix = value;
            }
        }

        /// <summary>
        /// Restistuisce o imposta il punto iniziale di una retta in user
        /// </summary>
        public PointF P0_user
        {
            get
            {
                return _p0_user;
            }
            set
            {
                _p0_user = value;
            }
        }

        /// <summary>
        /// Restistuisce o imposta il punto finale di una retta in user
        /// </summary>
        public PointF P1_user
        {
            get
            {
                return _p1_user;
            }
            set
            {
                _p1_user = value;
            }
        }

        /// <summary>
        /// Restituisce oimposta il numero dello strato con cui è identificata questa retta
        /// </summary>
        public int StratoID
        {
            get
            {
                return _stratoID;
            }
            set
            {
                _stratoID = value;
            }
        }

        /// <summary>
        /// Restituisce l'evidenziatore della retta
        /// </summary>
        public Pen Pen
        {
            get
            {
                if (_pen == null)
                {
                    _pen = new Pen(_colore);
                    _pen.Width = 2;
                }
                else
                {
                    _pen.Color = _colore;
                }
                return _pen;
            }
            set
            {
                _pen = value;
            }
        }

        /// <summary>
        /// Restituisce il coefficiente angolare della retta in spazio Utente
        /// </summary>
        public float CoeffAngolare
        {
            get
            {
                return (_p1_user.Y - _p0_user.Y) / (_p1_user.X - _p0_user.X);
            }
        }

        #endregion proprietà

        #region metodi

        /// <summary>
        /// Restituisce l'indicazione se un punto della retta è stato selezionato o meno
        /// </summary>
        /// <param name="xUser"></param>
        /// <param name="yUser"></param>
        /// <returns></returns>
        public bool Select(double xUser, double yUser)
        {
            double d0 = Math.Sqrt(Math.Pow((_p0_user.X - xUser), 2) + Math.Pow((_p0_user.Y - yUser), 2));
            double d1 = Math.Sqrt(Math.Pow((_p1_user.X - xUser), 2) + Math.Pow((_p1_user.Y - yUser), 2));
            double d = Math.Sqrt(Math.Pow((_p1_user.X - _p0_user.X), 2) + Math.Pow((_p1_user.Y - _p0_user.Y), 2));
            _selected = Math.Abs((d - d0 - d1)) < .05;
            return _selected;
        }

        /// <summary>
        /// Restituisce l'indicazione se un punto della retta è stato selezionato o meno
        /// </summary>
        /// <param name="xPix"></param>
        /// <param name="yPix"></param>
        /// <returns></returns>
        public bool Select(int xPix, int yPix)
        {
            double d0 = Math.Sqrt(Math.Pow((_p0_pix.X - xPix), 2) + Math.Pow((_p0_pix.Y - yPix), 2));
            double d1 = Math.Sqrt(Math.Pow((_p1_pix.X - xPix), 2) + Math.Pow((_p1_pix.Y - yPix), 2));
            double d = Math.Sqrt(Math.Pow((_p1_pix.X - _p0_pix.X), 2) + Math.Pow((_p1_pix.Y - _p0_pix.Y), 2));
            _selected = Math.Abs((d - d0 - d1)) < .1;
            return _selected;
        }

        /// <summary>
        /// Restituisce la lunghezza in pixel fra due punti
        /// </summary>
        /// <returns></returns>
        public double LunghezzaPix()
        {
            return Math.Sqrt(Math.Pow((_p0_pix.X - _p1_pix.X), 2) + Math.Pow((_p0_pix.Y - _p1_pix.Y), 2));
        }

        /// <summary>
        /// Restituisce il trascinamento di un grip di modifica della retta
        /// </summary>
        /// <param name="x"></param>
        /// <param name="y"></param>
        /// <returns></returns>
        public bool SpostaGrip(int x, int y, float xUser, float yUser)
        {
            RectangleF r0 = new RectangleF(_p0_pix.X - GRIPSIZE * 2, _p0_pix.Y - GRIPSIZE * 2, GRIPSIZE * 4, GRIPSIZE * 4);
            RectangleF r1 = new RectangleF(_p1_pix.X - GRIPSIZE * 2, _p1_pix.Y - GRIPSIZE * 2, GRIPSIZE * 4, GRIPSIZE * 4);
            RectangleF passaggioMouse = new RectangleF(x - 1, y - 1, 2, 2);
            if (r0.IntersectsWith(passaggioMouse))
            {
                _p0_pix.X = x;
                _p0_pix.Y = y;
                _p0_user.X = xUser;
                _p0_user.Y = yUser;
                return true;
            }
            if (r1.IntersectsWith(passaggioMouse))
            {
                _p1_pix.X = x;
                _p1_pix.Y = y;
                _p1_user.X = xUser;
                _p1_user.Y = yUser;
                return true;
            }
            return false;
        }
        #endregion metodi
    }
}
