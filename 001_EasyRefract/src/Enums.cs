namespace EasyRefract
{
    /// <summary>
    /// Layer of a pick or of a refractor. StrN is layer N (the refractor at its top for N &gt; 1);
    /// the two-digit values mark a pick on the break between two layers (Str12 between layers 1
    /// and 2), which the shifted curves count for both. Strato6 is the deepest slot the GRM
    /// depth arrays hold (six rows, indexed by the layer value).
    /// </summary>
    public enum ENomeStrato
    {
        Str1 = 1,
        Str2 = 2,
        Str3 = 3,
        Str4 = 4,
        Str5 = 5,
        Str6 = 6,
        Strato6 = Str5,
        Str12 = 12,
        Str23 = 23,
        Str34 = 34,
        Str45 = 45,
        Str56 = 56
    }

    /// <summary>
    /// Processing method, from the number of shots: one shot intercept times or critical
    /// distance, two the reciprocal method, three or more the GRM.
    /// </summary>
    public enum ETipoElaborazione
    {
        None,
        Intercetta,
        CriticalDistance,
        Reciproco,
        GRM
    }

    /// <summary>
    /// Wave type of the traces: compressional (P) or shear (S, two opposite shots).
    /// </summary>
    public enum ETipoOnde
    {
        VP,
        VS
    }

    /// <summary>
    /// Half wave shaded on the traces.
    /// </summary>
    public enum EEvidenziaOnda
    {
        Positiva,
        Negativa,
        Nessuna
    }
}
