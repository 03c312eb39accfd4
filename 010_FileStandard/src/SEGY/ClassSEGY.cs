/*
 * Parses a SEG-Y file. It takes the sample interval, sample count and format code from the binary
 * header, then reads traces back to back from byte 3600 to the end of the file, all sharing one
 * byte-order helper.
 */
using System;
using System.Collections.Generic;
using System.IO;
using FileStandard.Utility;

namespace FileStandard.SEGY
{
    /// <summary>
    /// A SEG-Y file: 3200-byte text header, 400-byte binary header (big-endian), then the traces.
    /// </summary>
    [Serializable]
    public class ClassSEGY
    {
        public List<ClassTracciaSEGY> Tracce;
        public int SampleInterval;
        public int FormatoDati;

        public void Estrai(string fileName)
        {
            using (Stream fs = File.OpenRead(fileName))
            {
                BinaryReader reader = new BinaryReader(fs);
                // The file must hold at least the two file headers and one 240-byte trace header.
                if (reader.BaseStream.Length < 3600 + 240)
                    throw new InvalidDataException("File SEG-Y non valido: " + Path.GetFileName(fileName));
                // SEG-Y is big-endian, so the flag is true exactly on a little-endian host.
                ClassUtility u = new ClassUtility(BitConverter.IsLittleEndian);
                // Bytes 16, 20 and 24 of the binary header hold the interval, count and format;
                // the words in between are skipped.
                reader.BaseStream.Position = 3200 + 16;
                SampleInterval = (ushort)u.Read2Bytes(ref reader);
                u.Read2Bytes(ref reader);
                int campioni = (ushort)u.Read2Bytes(ref reader);
                u.Read2Bytes(ref reader);
                FormatoDati = u.Read2Bytes(ref reader);
                reader.BaseStream.Position = 3600;
                Tracce = new List<ClassTracciaSEGY>();
                while (reader.BaseStream.Position < reader.BaseStream.Length)
                {
                    ClassTracciaSEGY tr = new ClassTracciaSEGYFile(u);
                    tr.Estrai(reader, FormatoDati, campioni);
                    if (tr.SampleInterval == 0) tr.SampleInterval = SampleInterval;
                    Tracce.Add(tr);
                }
            }
        }

        /// <summary>
        /// Lets this class set the protected U of each trace it creates.
        /// </summary>
        [Serializable]
        class ClassTracciaSEGYFile : ClassTracciaSEGY
        {
            public ClassTracciaSEGYFile(ClassUtility u) { U = u; }
        }
    }
}
