/*
 * Records a picked time on one trace, together with an optional position X, a depth Z, a layer tag
 * and an Inverso flag. The trace number is fixed at construction, while every other value can be
 * changed through the properties.
 */
using System;

namespace EasyRefract
{
    [Serializable]
    public class Node
    {
        private Int32 _trkId;
        private double _time;
        private double _x;

        private double _z;
        private Boolean _inverso;
        /// <summary>
        /// New nodes are tagged with Str1 unless StratoID is set afterwards.
        /// </summary>
        private ENomeStrato _stratoID = ENomeStrato.Str1;     //Nome del Layer creato

        /// <summary>
        /// This overload leaves X and Z at 0.
        /// </summary>
        public Node(double Time, Int32 trkId)
        {
            _time = Time;
            _trkId = trkId;
        }

        public Node(double Time, Int32 trkId, double X)
        {
            _time = Time;
            _trkId = trkId;
            _x = X;
        }

        public double Time
        {
            get
            {
                return _time;
            }
            set
            {
                _time = value;
            }
        }

        /// <summary>
        /// No setter exists, so a node cannot be moved to another trace; a new Node has to be
        /// created instead.
        /// </summary>
        public Int32 trkId
        {
            get { return _trkId; }
        }

        public double X
        {
            get { return _x; }
            set { _x = value; }
        }

        public double Z
        {
            get { return _z; }
            set { _z = value; }
        }

        public ENomeStrato StratoID
        {
            get { return _stratoID; }
            set { _stratoID = value; }
        }

        public Boolean Inverso
        {
            get { return _inverso; }
            set { _inverso = value; }
        }

        /// <summary>
        /// Copies time, trace, X, Z, layer and Inverso through the three-argument constructor.
        /// </summary>
        public Node Clone()
        {
            return new Node(_time, _trkId, _x) { _z = _z, _stratoID = _stratoID, _inverso = _inverso};
        }
    }
}
