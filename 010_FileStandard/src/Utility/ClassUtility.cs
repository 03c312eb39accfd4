/*
 * Reads and writes 16- and 32-bit integers and 32-bit floats on binary streams, and parses numeric
 * text to double. Each value's bytes are reversed when the constructor flag is true. Each read
 * consumes exactly the value's width from the reader, so calls must follow the stream's field
 * order.
 */
using System;
using System.IO;
using Microsoft.VisualBasic;

namespace FileStandard.Utility
{
    /// <summary>
    /// Classe con alcune funzioni di utilità.
    /// </summary>
    [Serializable]
    public class ClassUtility
    {
        /// <summary>
        /// When true, bytes are reversed between the stream and BitConverter, which works in the
        /// host's byte order.
        /// </summary>
        private bool LittleEndian;

        public ClassUtility(bool LittleEndian)
        {
            this.LittleEndian = LittleEndian;
        }

        internal bool Scambia { get { return LittleEndian; } }

        /// <summary>
        /// Same as ReadInt16; if fewer than two bytes remain, BitConverter throws rather than
        /// returning a partial value.
        /// </summary>
        public short Read2Bytes(ref BinaryReader br)
        {
            var b = br.ReadBytes(2);
            if (LittleEndian)
            {
                Array.Reverse(b);
            }
            return BitConverter.ToInt16(b, 0);
        }

        public int Read4Bytes(ref BinaryReader br)
        {
            var b = br.ReadBytes(4);
            if (LittleEndian)
            {
                Array.Reverse(b);
            }
            return BitConverter.ToInt32(b, 0);
        }

        public short ReadInt16(ref BinaryReader br)
        {
            var b = br.ReadBytes(2);
            if (LittleEndian)
            {
                Array.Reverse(b);
            }
            return BitConverter.ToInt16(b, 0);
        }

        public int ReadInt32(ref BinaryReader br)
        {
            var b = br.ReadBytes(4);
            if (LittleEndian)
            {
                Array.Reverse(b);
            }
            return BitConverter.ToInt32(b, 0);
        }

        public int ReadSingle(ref BinaryReader br)
        {
            var b = br.ReadBytes(4);
            if (LittleEndian)
            {
                Array.Reverse(b);
            }
            // Rounds half to even, so 2.5 gives 2 and 3.5 gives 4; the checked conversion throws
            // OverflowException for NaN or values outside the int range.
            return checked((int)Math.Round((double)BitConverter.ToSingle(b, 0)));
        }

        public void WriteInt32(ref int num, ref BinaryWriter bw)
        {
            var b = BitConverter.GetBytes(num);
            if (LittleEndian)
            {
                Array.Reverse(b);
            }
            bw.Write(b);
        }

        public void WriteInt16(ref short num, ref BinaryWriter bw)
        {
            var b = BitConverter.GetBytes(num);
            if (LittleEndian)
            {
                Array.Reverse(b);
            }
            bw.Write(b);
        }

        public void WriteSingle(ref float num, ref BinaryWriter bw)
        {
            var b = BitConverter.GetBytes(num);
            if (LittleEndian)
            {
                Array.Reverse(b);
            }
            bw.Write(b);
        }

        public static double ValR(string tx)
        {
            if (tx == null) tx = "";
            // Null reads as empty, giving 0; commas become dots, so "1,234.5" becomes "1.234.5"
            // and Val stops at the second dot, returning 1.234.
            return Conversion.Val(tx.Replace(",", "."));
        }
    }
}
