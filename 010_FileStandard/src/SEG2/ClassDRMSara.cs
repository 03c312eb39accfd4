using System;
using System.IO;

namespace FileStandard.SEG2
{
    /// <summary>
    /// Reader of the .drm recorder files. Their layout is not documented in this project, so the
    /// import reports that the format can't be read.
    /// </summary>
    [Serializable]
    public class ClassDRMSara : ClassSeg2
    {
        public override void Estrai(string fileName)
        {
            throw new NotSupportedException("Formato DRM non supportato: " + Path.GetFileName(fileName));
        }
    }
}
