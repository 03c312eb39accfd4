using System;

namespace EasyRefract
{
    /// <summary>
    /// Text block printed on the section: its text, height and insert point.
    /// </summary>
    [Serializable]
    public class BloccoTesto
    {
        public string Testo = "";
        public double HTesto = 1;
        public object[] Pins;
    }
}
