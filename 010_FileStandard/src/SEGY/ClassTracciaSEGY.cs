using System;
using System.IO;
using FileStandard.Utility;

namespace FileStandard.SEGY
{
    /// <summary>
    /// One trace of a SEG-Y (or SU) file: the 240-byte trace header fields the program reads and
    /// the samples that follow it.
    /// </summary>
    [Serializable]
    public class ClassTracciaSEGY
    {
        protected ClassUtility U;
        public int NumeroTraccia;
        public int DistanceFromCenterOfTheSource;
        public int SourceCoordinateX;
        public int NumberOfSamples;
        public int SampleInterval;
        public double[] Samples = new double[0];

        /// <summary>
        /// Reads a trace header and its samples. Formato is the data sample format code: 1 is the
        /// file's 4-byte float (IBM in a big-endian SEG-Y file, IEEE in an SU file, which keeps the
        /// host's layout), 2 a 4-byte integer, 3 a 2-byte integer, 5 an IEEE float, 8 a byte.
        /// Campioni, when above 0, is the sample count of the file header.
        /// </summary>
        public void Estrai(BinaryReader reader, int formato, int campioni = 0)
        {
            byte[] h = reader.ReadBytes(240);
            if (h.Length < 240) throw new EndOfStreamException("Traccia SEG-Y troncata");
            BinaryReader hr = new BinaryReader(new MemoryStream(h));
            NumeroTraccia = U.Read4Bytes(ref hr);
            hr.BaseStream.Position = 36;
            DistanceFromCenterOfTheSource = U.Read4Bytes(ref hr);
            hr.BaseStream.Position = 72;
            SourceCoordinateX = U.Read4Bytes(ref hr);
            hr.BaseStream.Position = 114;
            NumberOfSamples = (ushort)U.Read2Bytes(ref hr);
            SampleInterval = (ushort)U.Read2Bytes(ref hr);
            if (NumberOfSamples == 0) NumberOfSamples = campioni;
            Samples = new double[NumberOfSamples];
            int dim = formato == 3 ? 2 : formato == 8 ? 1 : 4;
            for (int i = 0; i < NumberOfSamples; i++)
            {
                byte[] b = reader.ReadBytes(dim);
                if (b.Length < dim) throw new EndOfStreamException("Traccia SEG-Y troncata");
                if (U.Scambia) Array.Reverse(b);
                switch (formato)
                {
                    case 1: Samples[i] = U.Scambia ? IbmToDouble(BitConverter.ToUInt32(b, 0)) : BitConverter.ToSingle(b, 0); break;
                    case 2: Samples[i] = BitConverter.ToInt32(b, 0); break;
                    case 3: Samples[i] = BitConverter.ToInt16(b, 0); break;
                    case 5: Samples[i] = BitConverter.ToSingle(b, 0); break;
                    case 8: Samples[i] = (sbyte)b[0]; break;
                    default: throw new InvalidDataException("Formato dati SEG-Y non gestito: " + formato);
                }
            }
        }

        /// <summary>
        /// IBM single precision: sign bit, 7-bit base-16 exponent biased by 64, 24-bit fraction.
        /// </summary>
        static double IbmToDouble(uint v)
        {
            uint frazione = v & 0x00FFFFFF;
            if (frazione == 0) return 0;
            int esponente = (int)((v >> 24) & 0x7F) - 64;
            double r = frazione / 16777216.0 * Math.Pow(16, esponente);
            return (v & 0x80000000) != 0 ? -r : r;
        }
    }
}
