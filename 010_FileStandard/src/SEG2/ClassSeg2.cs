/*
 * Parses a SEG-2 file in one pass. Estrai reads the 32-byte file descriptor and takes the byte
 * order from the first two bytes. It then reads the trace pointers at offset 32 and the file
 * strings into Stringhe, and reads each trace through ClassTracciaSeg2 at its pointer.
 */
using System;
using System.Collections.Generic;
using System.IO;
using FileStandard.Utility;

namespace FileStandard.SEG2
{
    /// <summary>
    /// A SEG-2 file: the file descriptor strings and its traces. The file's first word tells its
    /// byte order (0x3A55).
    /// </summary>
    [Serializable]
    public class ClassSeg2
    {
        public List<ClassTracciaSeg2> Tracce;
        public Dictionary<string, string> Stringhe = new Dictionary<string, string>();

        public virtual void Estrai(string fileName)
        {
            using (Stream fs = File.OpenRead(fileName))
            {
                BinaryReader reader = new BinaryReader(fs);
                if (reader.BaseStream.Length < 32)
                    throw new InvalidDataException("File SEG-2 non valido: " + Path.GetFileName(fileName));
                byte[] id = reader.ReadBytes(2);
                ClassUtility u;
                // Bytes 55 3A mean a little-endian file and 3A 55 a big-endian one. Either way,
                // the flag given to ClassUtility is true only when the file's order differs from
                // the host's.
                if (id[0] == 0x55 && id[1] == 0x3A) u = new ClassUtility(!BitConverter.IsLittleEndian);
                else if (id[0] == 0x3A && id[1] == 0x55) u = new ClassUtility(BitConverter.IsLittleEndian);
                else throw new InvalidDataException("File SEG-2 non valido: " + Path.GetFileName(fileName));
                u.Read2Bytes(ref reader);
                int lungPuntatori = (ushort)u.Read2Bytes(ref reader);
                int nTracce = (ushort)u.Read2Bytes(ref reader);
                int nTerm = reader.ReadByte();
                byte[] term = reader.ReadBytes(2);
                // The terminator is kept to 1 or 2 bytes: a declared length of 0 uses the first
                // byte alone, and a 3 uses both bytes read.
                byte[] terminatore = new byte[Math.Max(1, Math.Min(2, nTerm))];
                Array.Copy(term, terminatore, terminatore.Length);
                reader.BaseStream.Position = 32;
                int[] puntatori = new int[nTracce];
                for (int i = 0; i < nTracce; i++) puntatori[i] = u.Read4Bytes(ref reader);
                long primo = nTracce > 0 ? puntatori[0] : reader.BaseStream.Length;
                // File strings run from the end of the pointer block to the first trace, or to the
                // file's end if there are no traces. A 48-byte pointer block puts them from byte
                // 80.
                ClassTracciaSeg2.LeggiStringhe(reader, u, 32 + lungPuntatori, primo, terminatore, Stringhe);
                Tracce = new List<ClassTracciaSeg2>();
                for (int i = 0; i < nTracce; i++)
                {
                    // A pointer must be positive and leave room for a 32-byte trace descriptor
                    // before the end of the file.
                    if (puntatori[i] <= 0 || puntatori[i] + 32 > reader.BaseStream.Length)
                        throw new InvalidDataException("File SEG-2 danneggiato: traccia " + (i + 1));
                    reader.BaseStream.Position = puntatori[i];
                    ClassTracciaSeg2 tr = new ClassTracciaSeg2();
                    tr.Estrai(reader, u, i + 1, terminatore);
                    Tracce.Add(tr);
                }
            }
        }
    }
}
