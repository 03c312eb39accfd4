/*
 * Holds a technical studio's header and contact details, which are read from imp.ini in the user's
 * Personal folder when an instance is built and written back by SalvaDatiStudioTecnicoRegistro.
 * The file holds thirteen lines in a fixed order matching the fields, and the logo sits on the
 * twelfth line as Base64 JPEG bytes. When the file is missing or empty, the constructor fills in
 * defaults and writes them out, so later instances read the file instead. GetStringFooter joins
 * the fields into a single line of text, and Logo converts between the stored bytes and a Bitmap
 * on every access.
 */
using System;
using System.Collections.Specialized;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using EasyRefract.Properties;

namespace EasyRefract;

[Serializable]
internal class ClassDatiStudioTecnico
{
    public string DatiIntestazione;

    public string Via;

    public string Comune;

    public string Provincia;

    public string CAP;

    public string TelefonoFisso;

    public string TelefonoCellulatre;

    public string Fax;

    public string email;

    public string CodiceFiscale;

    public string PartitaIva;

    /// <summary>
    /// Raw encoded logo bytes, with null meaning no logo; this array, not the Bitmap, is what gets
    /// saved as Base64.
    /// </summary>
    public byte[] _Logo;

    public string WEB;

    /// <summary>
    /// Each get decodes a new Bitmap from _Logo, and each set re-encodes the assigned image as
    /// JPEG, so whatever format is assigned is stored as JPEG.
    /// </summary>
    public Bitmap Logo
    {
        get
        {
            return ByteArrayToBitmap(_Logo);
        }
        set
        {
            _Logo = BitmapToByteArray(value, ImageFormat.Jpeg);
        }
    }

    public ClassDatiStudioTecnico()
    {
        StringCollection stringCollection = new StringCollection();
        bool flag = false;
        string path = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\\imp.ini";
        _ = "";
        long num = 0L;
        if (File.Exists(path))
        {
            num = new FileInfo(path).Length;
        }
        // A file that exists but has zero length is treated like a missing one, so it is later
        // overwritten with the defaults.
        if (File.Exists(path) && num > 0)
        {
            flag = true;
            StreamReader streamReader = new StreamReader(path);
            // Reads exactly 13 lines, indices 0 to 12, turning "%%" back into line breaks. Past
            // the end of a short file ReadLine returns null, Replace throws, and the catch stores
            // an empty string, so the collection always ends up with 13 entries.
            for (int i = 0; i <= 12; i++)
            {
                string item;
                try
                {
                    item = streamReader.ReadLine().Replace("%%", "\r\n");
                }
                catch
                {
                    item = "";
                }
                stringCollection.Add(item);
            }
            streamReader.Close();
        }
        else
        {
            stringCollection.Add("ExampleStudio");
            stringCollection.Add("XXXX");
            stringCollection.Add("XXXX");
            stringCollection.Add("XX");
            stringCollection.Add("00000");
            stringCollection.Add("00000");
            stringCollection.Add("");
            stringCollection.Add("0000");
            stringCollection.Add("info@studio.example");
            stringCollection.Add("");
            stringCollection.Add("");
            // The default logo is the setup resource encoded as JPEG and then Base64, the same
            // form a saved file uses on this line.
            stringCollection.Add(Convert.ToBase64String(BitmapToByteArray(Resources.setup, ImageFormat.Jpeg)));
            stringCollection.Add("www.studio.example");
        }
        DatiIntestazione = stringCollection[0];
        Via = stringCollection[1];
        Comune = stringCollection[2];
        Provincia = stringCollection[3];
        CAP = stringCollection[4];
        TelefonoFisso = stringCollection[5];
        TelefonoCellulatre = stringCollection[6];
        Fax = stringCollection[7];
        email = stringCollection[8];
        CodiceFiscale = stringCollection[9];
        PartitaIva = stringCollection[10];
        // An empty line or text that is not valid Base64 both leave the logo null rather than
        // failing construction.
        if (stringCollection[11].Length > 0)
        {
            try
            {
                _Logo = Convert.FromBase64String(stringCollection[11]);
            }
            catch (Exception)
            {
                _Logo = null;
            }
        }
        else
        {
            _Logo = null;
        }
        WEB = stringCollection[12];
        // Only when defaults were used are they written back, so the next construction finds a
        // non-empty file and reads it.
        if (!flag)
        {
            flag = true;
            StreamWriter streamWriter = new StreamWriter(path);
            for (int j = 0; j <= stringCollection.Count - 1; j++)
            {
                streamWriter.WriteLine(stringCollection[j]);
            }
            streamWriter.Close();
        }
    }

    /// <summary>
    /// Null or empty input yields null. The decoded image is copied into a new Bitmap because the
    /// image and its stream are disposed when the using blocks end.
    /// </summary>
    public static Bitmap ByteArrayToBitmap(byte[] bte)
    {
        if (bte == null)
        {
            return null;
        }
        if (bte.Length == 0)
        {
            return null;
        }
        using (MemoryStream stream = new MemoryStream(bte))
        using (Image image = Image.FromStream(stream))
        {
            return new Bitmap(image);
        }
    }

    /// <summary>
    /// Saves a copy of bmp rather than bmp itself, so the caller's bitmap is neither changed nor
    /// disposed here; a null bitmap gives null.
    /// </summary>
    public static byte[] BitmapToByteArray(Bitmap bmp, ImageFormat iFormat)
    {
        if (bmp == null)
        {
            return null;
        }
        bmp = new Bitmap(bmp);
        MemoryStream memoryStream = new MemoryStream();
        bmp.Save(memoryStream, iFormat);
        byte[] buffer = memoryStream.GetBuffer();
        bmp.Dispose();
        memoryStream.Close();
        return buffer;
    }

    /// <summary>
    /// Writes the fields in the same order the constructor reads them. Only the header escapes
    /// "\r\n" as "%%", and a missing logo is written as an empty line so the file keeps its
    /// thirteen-line layout.
    /// </summary>
    public void SalvaDatiStudioTecnicoRegistro()
    {
        StreamWriter streamWriter = new StreamWriter(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\\imp.ini", append: false);
        streamWriter.WriteLine(DatiIntestazione.Replace("\r\n", "%%"));
        streamWriter.WriteLine(Via);
        streamWriter.WriteLine(Comune);
        streamWriter.WriteLine(Provincia);
        streamWriter.WriteLine(CAP);
        streamWriter.WriteLine(TelefonoFisso);
        streamWriter.WriteLine(TelefonoCellulatre);
        streamWriter.WriteLine(Fax);
        streamWriter.WriteLine(email);
        streamWriter.WriteLine(CodiceFiscale);
        streamWriter.WriteLine(PartitaIva);
        if (_Logo != null && _Logo.Length != 0)
        {
            streamWriter.WriteLine(Convert.ToBase64String(_Logo));
        }
        else
        {
            streamWriter.WriteLine("");
        }
        streamWriter.WriteLine(WEB);
        streamWriter.Close();
    }

    /// <summary>
    /// Builds up to three groups (address, contacts, tax codes), each preceded by " - " and emitted
    /// only when at least one of its fields is non-empty. For example, header "Studio", Via "Roma
    /// 1", CAP "00100" and every other field empty give "Studio - Roma 1, 00100, ". Each string
    /// field in an entered group must be non-null, because its Length is read.
    /// </summary>
    public string GetStringFooter()
    {
        string text = DatiIntestazione;
        if ((Via + CAP + Comune + Provincia).Length > 0)
        {
            text += " - ";
            if (Via.Length > 0)
            {
                text = text + Via + ", ";
            }
            if (CAP.Length > 0)
            {
                text = text + CAP + ", ";
            }
            if (Comune.Length > 0)
            {
                text = text + Comune + ", ";
            }
            if (Provincia.Length > 0)
            {
                text = text + " (" + Provincia + ")";
            }
        }
        if ((TelefonoFisso + TelefonoCellulatre + Fax + email + WEB).Length > 0)
        {
            text += " - ";
            if (TelefonoFisso.Length > 0)
            {
                text = text + "Tel." + TelefonoFisso + ", ";
            }
            if (TelefonoCellulatre.Length > 0)
            {
                text = text + "Tel." + TelefonoCellulatre + ", ";
            }
            if (Fax.Length > 0)
            {
                text = text + "Fax:" + Fax + ", ";
            }
            if (email.Length > 0)
            {
                text = text + "e-mail:" + email + ", ";
            }
            if (WEB.Length > 0)
            {
                text = text + "web:" + WEB;
            }
        }
        if ((CodiceFiscale + PartitaIva).Length > 0)
        {
            text += " - ";
            if (CodiceFiscale.Length > 0)
            {
                text = text + "C.F." + CodiceFiscale + ", ";
            }
            if (PartitaIva.Length > 0)
            {
                text = text + " P.Iva." + PartitaIva;
            }
        }
        return text;
    }
}
