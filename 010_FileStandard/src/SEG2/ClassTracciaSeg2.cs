/*
 * Decodes one SEG-2 trace. Estrai checks the descriptor id and reads the block length, sample
 * count and format code. It then parses the strings from byte 32 of the block to its end, copies
 * four keywords into fields, and reads the samples that follow the block. ClassSeg2 also uses
 * LeggiStringhe for the file strings.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using FileStandard.Utility;

namespace FileStandard.SEG2
{
    /// <summary>
    /// One trace of a SEG-2 file: the samples and the descriptor strings the program reads
    /// (the keyword names of the SEG-2 standard).
    /// </summary>
    [Serializable]
    public class ClassTracciaSeg2
    {
        public int Id;
        public double[] Samples = new double[0];
        /// <summary>
        /// These four fields stay null when the trace lacks the keyword; they hold the raw text.
        /// </summary>
        public string SAMPLE_INTERVAL;
        public string SOURCE_LOCATION;
        public string RECEIVER_LOCATION;
        public string DELAY;
        public Dictionary<string, string> Stringhe = new Dictionary<string, string>();

        /// <summary>
        /// Reads the trace descriptor block at the reader's position and the data that follows it.
        /// </summary>
        public void Estrai(BinaryReader reader, ClassUtility u, int id, byte[] terminatore)
        {
            long inizio = reader.BaseStream.Position;
            if ((ushort)u.Read2Bytes(ref reader) != 0x4422)
                throw new InvalidDataException("Traccia SEG-2 non valida");
            int lungBlocco = (ushort)u.Read2Bytes(ref reader);
            // This four-byte field is read only to move past it.
            u.Read4Bytes(ref reader);
            int nCampioni = u.Read4Bytes(ref reader);
            int formato = reader.ReadByte();
            Id = id;
            // With a 128-byte block, the strings lie between bytes 32 and 128 of it.
            LeggiStringhe(reader, u, inizio + 32, inizio + lungBlocco, terminatore, Stringhe);
            Stringhe.TryGetValue("SAMPLE_INTERVAL", out SAMPLE_INTERVAL);
            Stringhe.TryGetValue("SOURCE_LOCATION", out SOURCE_LOCATION);
            Stringhe.TryGetValue("RECEIVER_LOCATION", out RECEIVER_LOCATION);
            Stringhe.TryGetValue("DELAY", out DELAY);
            // LeggiStringhe leaves the position wherever its last string ended, so the data start
            // is set again here.
            reader.BaseStream.Position = inizio + lungBlocco;
            Samples = new double[nCampioni];
            for (int i = 0; i < nCampioni; i++)
            {
                switch (formato)
                {
                    case 1: Samples[i] = u.ReadInt16(ref reader); break;
                    case 2: Samples[i] = u.ReadInt32(ref reader); break;
                    case 4: Samples[i] = LeggiSingle(reader, u); break;
                    case 5:
                        byte[] b = reader.ReadBytes(8);
                        if (b.Length < 8) throw new EndOfStreamException("File SEG-2 troncato");
                        // BitConverter reads in the host's order, so the bytes are reversed when
                        // the file's order differs.
                        if (u.Scambia) Array.Reverse(b);
                        Samples[i] = BitConverter.ToDouble(b, 0);
                        break;
                    default: throw new InvalidDataException("Formato dati SEG-2 non gestito: " + formato);
                }
            }
        }

        internal static float LeggiSingle(BinaryReader reader, ClassUtility u)
        {
            byte[] b = reader.ReadBytes(4);
            if (b.Length < 4) throw new EndOfStreamException("File troncato");
            if (u.Scambia) Array.Reverse(b);
            return BitConverter.ToSingle(b, 0);
        }

        /// <summary>
        /// Reads the string sub-block: each string has a two-byte offset to the next one, then
        /// "KEYWORD value" up to the terminator; an offset of 0 ends the list.
        /// </summary>
        internal static void LeggiStringhe(BinaryReader reader, ClassUtility u, long da, long a, byte[] terminatore, Dictionary<string, string> dest)
        {
            long pos = da;
            while (pos + 2 <= a)
            {
                reader.BaseStream.Position = pos;
                int offset = (ushort)u.Read2Bytes(ref reader);
                // An offset of 0 ends the list, and an offset of 1 would never move pos, so it
                // stops the loop too.
                if (offset < 2) break;
                // Never reads past a: at pos 80, an offset of 26 takes 24 bytes, and the next
                // string starts at 106.
                byte[] testo = reader.ReadBytes((int)Math.Min(offset - 2, a - pos - 2));
                int fine = IndiceDi(testo, terminatore);
                string s = Encoding.ASCII.GetString(testo, 0, fine < 0 ? testo.Length : fine).Trim();
                int sp = s.IndexOf(' ');
                // The upper-cased word before the first space keys the trimmed rest. A later
                // duplicate overwrites an earlier one, and a lone word maps to an empty value.
                if (sp > 0) dest[s.Substring(0, sp).ToUpper()] = s.Substring(sp + 1).Trim();
                else if (s.Length > 0) dest[s.ToUpper()] = "";
                pos += offset;
            }
        }

        /// <summary>
        /// Returns the first index of terminatore in testo, or -1 if it is absent or testo is
        /// shorter. For text A B 0 0 and terminator 0, it returns 2.
        /// </summary>
        static int IndiceDi(byte[] testo, byte[] terminatore)
        {
            for (int i = 0; i <= testo.Length - terminatore.Length; i++)
            {
                int j = 0;
                while (j < terminatore.Length && testo[i + j] == terminatore[j]) j++;
                if (j == terminatore.Length) return i;
            }
            return -1;
        }
    }
}
