using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    // The code lists of the application's XML (CIGO) and of the beneficiaries' file. Their members
    // are those that the names and the callers give; where no file gives a list's codes it stays
    // empty.

    /// <summary>Yes or no.</summary>
    public enum SI_NO { S, N }

    /// <summary>A code of 1 or 2.</summary>
    public enum TIPO_12
    {
        [XmlEnum("1")] Item1,
        [XmlEnum("2")] Item2,
    }

    /// <summary>A code of 1, 2 or 3.</summary>
    public enum TIPO_123
    {
        [XmlEnum("1")] Item1,
        [XmlEnum("2")] Item2,
        [XmlEnum("3")] Item3,
    }

    /// <summary>The beneficiary's sex: the provider writes 0 for a man and 1 otherwise.</summary>
    public enum rootBeneficiariBeneficiarioSesso { M, F }

    /// <summary>The day of the week of a weather event.</summary>
    public enum DominioGiornosettimana { LUNEDI, MARTEDI, MERCOLEDI, GIOVEDI, VENERDI, SABATO, DOMENICA }

    public enum TIPO_PROVENIENZA { }
    public enum TIPO_SETTORE { }
    public enum TIPO_ORARIO { }
    public enum TIPO_QUALIFICA { }
    public enum DominioCodiceEvento { }
    public enum DominioCodiceEventoMeteo { }
    public enum DominioTipoRapporto { }
    public enum DominioTipoCommessa { }
    public enum DominioModoInvioComunicazioneSindacale { }
    public enum DominioFissatoInBase { }
    public enum rootDocumentiDocumentoT4CONPRO { }
}
