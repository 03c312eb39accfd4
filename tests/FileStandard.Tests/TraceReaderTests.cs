/*
 * Tests the SEG-2, SEG-Y and SU readers against files built byte by byte in memory and written to
 * temp files. SEG-2 and SU data are written in little-endian or machine order by BinaryWriter and
 * BitConverter, while the SEG-Y headers are big-endian through Be. The last test checks the error
 * each reader raises on a short file or damaged data.
 */
using System;
using System.IO;
using System.Text;
using FileStandard.SEG2;
using FileStandard.SEGY;
using FileStandard.SU;
using Xunit;

public class TraceReaderTests
{
    static string Temp(byte[] data)
    {
        // GetTempFileName creates an empty file, which is then overwritten. The files are never
        // deleted.
        string f = Path.GetTempFileName();
        File.WriteAllBytes(f, data);
        return f;
    }

    /// <summary>
    /// When n is 2 the value is cut to a short; any other n gives 4 bytes. The reversal assumes a
    /// little-endian host. For example, Be(500, 2) gives { 0x01, 0xF4 }.
    /// </summary>
    static byte[] Be(int v, int n)
    {
        byte[] b = n == 2 ? BitConverter.GetBytes((short)v) : BitConverter.GetBytes(v);
        Array.Reverse(b);
        return b;
    }

    static void Str(BinaryWriter w, string s)
    {
        byte[] t = Encoding.ASCII.GetBytes(s + "\0");
        // The length prefix counts itself. "RECEIVER_LOCATION 5 1" is 21 characters, 22 with the
        // NUL, so the prefix is 24.
        w.Write((ushort)(t.Length + 2));
        w.Write(t);
    }

    [Fact]
    public void Seg2_ReadsTracesSamplesAndDescriptorStrings()
    {
        var ms = new MemoryStream();
        var w = new BinaryWriter(ms);
        w.Write((ushort)0x3A55); w.Write((short)1); w.Write((short)4); w.Write((short)1);
        w.Write((byte)1); w.Write(new byte[] { 0, 0 }); w.Write((byte)1); w.Write(new byte[] { 10, 0 });
        w.Write(new byte[18]);
        // The header before this point is 32 bytes. The pointer and the two shorts bring the
        // offset to 40, which is where the trace block starts.
        w.Write(40);                                  // trace pointer
        w.Write((short)0);                            // no file strings
        w.Write((short)0);
        // The 12 is the byte count of the three 4-byte samples written at the end. These fixed
        // fields take 13 bytes and the 19 zeros bring them to 32.
        w.Write((ushort)0x4422); w.Write((short)96); w.Write(12); w.Write(3); w.Write((byte)2);
        w.Write(new byte[19]);
        long s0 = ms.Position;
        Str(w, "SAMPLE_INTERVAL 0.00025");
        Str(w, "RECEIVER_LOCATION 5 1");
        w.Write((short)0);
        // Pads the block to its stated 96 bytes. The strings and their terminator take 26 + 24 + 2
        // = 52 bytes, so 96 - 32 - 52 = 12 bytes of padding, and the samples start at offset 136.
        w.Write(new byte[96 - 32 - (ms.Position - s0)]);
        w.Write(7); w.Write(-8); w.Write(9);
        string f = Temp(ms.ToArray());

        var seg = new ClassSeg2();
        seg.Estrai(f);
        Assert.Single(seg.Tracce);
        Assert.Equal(new double[] { 7, -8, 9 }, seg.Tracce[0].Samples);
        Assert.Equal("0.00025", seg.Tracce[0].SAMPLE_INTERVAL);
        Assert.Equal("5 1", seg.Tracce[0].RECEIVER_LOCATION);
    }

    [Fact]
    public void SegY_ReadsBigEndianHeadersAndIbmFloats()
    {
        var ms = new MemoryStream();
        ms.Write(new byte[3200], 0, 3200);
        byte[] bin = new byte[400];
        // The binary header values are placed at offsets 16, 20 and 24, and the trace header
        // values at 36, 72 and 114, matching the standard SEG-Y byte positions.
        Array.Copy(Be(500, 2), 0, bin, 16, 2);
        Array.Copy(Be(2, 2), 0, bin, 20, 2);
        Array.Copy(Be(1, 2), 0, bin, 24, 2);
        ms.Write(bin, 0, 400);
        byte[] th = new byte[240];
        Array.Copy(Be(12, 4), 0, th, 36, 4);
        Array.Copy(Be(3, 4), 0, th, 72, 4);
        Array.Copy(Be(2, 2), 0, th, 114, 2);
        ms.Write(th, 0, 240);
        ms.Write(new byte[] { 0x41, 0x10, 0, 0 }, 0, 4);   // IBM 1.0
        ms.Write(new byte[] { 0xC2, 0x76, 0xA0, 0 }, 0, 4); // IBM -118.625
        var segy = new ClassSEGY();
        segy.Estrai(Temp(ms.ToArray()));

        var tr = segy.Tracce[0];
        Assert.Equal(new double[] { 1.0, -118.625 }, tr.Samples);
        Assert.Equal(500, tr.SampleInterval);
        Assert.Equal(3, tr.SourceCoordinateX);
        Assert.Equal(12, tr.DistanceFromCenterOfTheSource);
    }

    [Fact]
    public void Su_ReadsNativeFloatTraces()
    {
        var ms = new MemoryStream();
        var w = new BinaryWriter(ms);
        for (int t = 0; t < 2; t++)
        {
            byte[] th = new byte[240];
            // SU uses the same 240-byte trace header positions as SEG-Y, but in native byte order.
            BitConverter.GetBytes((short)2).CopyTo(th, 114);
            BitConverter.GetBytes((short)250).CopyTo(th, 116);
            w.Write(th);
            w.Write(0.5f + t); w.Write(-1.25f);
        }
        var su = new ClassSU(Temp(ms.ToArray()));
        Assert.Equal(2, su.Tracce.Count);
        Assert.Equal(new double[] { 1.5, -1.25 }, su.Tracce[1].Samples);
        Assert.Equal(250, su.Tracce[1].SampleInterval);
    }

    [Fact]
    public void ShortOrDamagedFiles_GiveTheReadersError()
    {
        string corto = Temp(new byte[10]);
        Assert.Contains("SEG-2", Assert.ThrowsAny<Exception>(() => new ClassSeg2().Estrai(corto)).Message);
        Assert.Contains("SEG-Y", Assert.ThrowsAny<Exception>(() => new ClassSEGY().Estrai(corto)).Message);
        Assert.Contains("SU", Assert.ThrowsAny<Exception>(() => new ClassSU(corto)).Message);
        byte[] bad = new byte[64];
        // The bytes sit at the same offsets as the marker, the trace count and the first trace
        // pointer in the SEG-2 file above, with the pointer at 200 in a 64-byte file.
        bad[0] = 0x55; bad[1] = 0x3A; bad[6] = 1; bad[32] = 200;  // one trace pointing past the end
        Assert.Contains("danneggiato", Assert.Throws<InvalidDataException>(() => new ClassSeg2().Estrai(Temp(bad))).Message);
        byte[] troncato = new byte[240 + 4];
        // The header declares 10 samples, but only 4 bytes follow it.
        BitConverter.GetBytes((short)10).CopyTo(troncato, 114);
        Assert.Throws<EndOfStreamException>(() => new ClassSU(Temp(troncato)));
    }
}
