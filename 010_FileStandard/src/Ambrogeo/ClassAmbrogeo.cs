using System;
using System.Collections.Generic;
using System.IO;

namespace FileStandard.Ambrogeo
{
    /// <summary>
    /// Reader of the Ambrogeo .dta recorder files. Their layout is not documented in this project,
    /// so the import reports that the format can't be read.
    /// </summary>
    [Serializable]
    public class ClassAmbrogeo
    {
        public List<ClassTracciaAmbrogeo> Tracce = new List<ClassTracciaAmbrogeo>();

        public void estrai(string fileName)
        {
            throw new NotSupportedException("Formato Ambrogeo non supportato: " + Path.GetFileName(fileName));
        }
    }

    [Serializable]
    public class ClassTracciaAmbrogeo
    {
        public double[] Samples = new double[0];
        public double SAMPLE_INTERVAL;
    }
}
