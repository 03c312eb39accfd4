using System;

namespace EasyRefract
{
    /// <summary>
    /// Plot point in X/Y.
    /// </summary>
    [Serializable]
    public class PointFF
    {
        private Double _x;
        private Double _y;
        private Boolean _fittizio;
        private Boolean _inverso;

        /// <summary>
        /// True by default from the two constructors that do not take it; only the third
        /// constructor sets it explicitly.
        /// </summary>
        public Boolean Fittizio
        {
            get { return _fittizio; }
            set { _fittizio = value; }
        }

        /// <summary>
        /// Caso in cui la linea della dromocrona è invertita (valore in tempo negativo)
        /// </summary>
        public Boolean Inverso
        {
            get { return _inverso; }
            set { _inverso = value; }
        }

        public double X
        {
            get { return _x; }
            set { _x = value; }
        }

        public double Y
        {
            get { return _y; }
            set { _y = value; }
        }

        public PointFF()
        {
            _x = 0;
            _y = 0;
            _fittizio = true;
        }

        public PointFF(Double X, Double Y)
        {
            _x = X;
            _y = Y;
            _fittizio = true;
        }

        public PointFF(Double X, Double Y, Boolean fittizio)
        {
            _x = X;
            _y = Y;
            _fittizio = fittizio;
        }
        /// <summary>
        /// Overrride del testo del punto formattato alla 4a cifra decimale per le x e 2 cifre decimali per le y
        /// </summary>
        public override string ToString()
        {
            // Uses the current culture, so the decimal separator follows system settings.
            return "X: " + _x.ToString("0.0000") + ", Y: " + _y.ToString("0.00");
        }
    }
}
