/*
 * Binds one detail line to a user interface. Each property stores into a private field and raises
 * OnPropertyChanged so that bound views refresh. The IDataErrorInfo indexer reports required-field
 * errors for each column and also recomputes IsValid for the whole record. Within this class
 * IsValid is set only by the indexer, so the flag reflects the current values only after some
 * column has been queried since the last change. The digit and length attributes on the properties
 * are metadata here: no code in this class reads them, and the setters store whatever they
 * receive.
 */
using Libreria;
using System.ComponentModel;

namespace Intrastat.Model
{
    public class Intrastat : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// The key and period ints default to 0, and the indexer treats 0 as missing.
        /// </summary>
        int id;
        int idattivita;
        int esercizio;
        int mese;

        /// <summary>
        /// These string fields start as null even though their types are non-nullable, because
        /// null! only silences the compiler. Their getters return null until a value is set, and of
        /// these fields the indexer null-checks only TipoModello.
        /// </summary>
        string tipomodello = null!;
        string tipooperazione = null!;
        int? progressivo;
        string stato = null!;
        string codiceiva = null!;
        decimal? ammontareoperazione;
        decimal? ammontareoperazionevaluta;
        string naturatransazione = null!;
        string nomenclaturacombinata = null!;
        decimal? massanetta;
        decimal? unitasupplementari;
        decimal? valorestatistico;
        string condizioniconsegna = null!;
        string modalitaerogazione = null!;
        int? modotrasporto;
        string paeseprovenienza = null!;
        string paesedestinazione = null!;
        string provinciaorigine = null!;
        string paeseorigine = null!;
        string provinciadestinazione = null!;
        int? meseriferimento;
        int? trimestreriferimento;
        int? annoriferimento;
        string numerofattura = null!;
        DateTime? datafattura;
        int? codiceservizio;
        string modalitaincasso = null!;
        int? sezionedoganale;
        int? protocollodichiarazione;
        int? progressivosezione;
        int? idprimanota;
        string naturatransazioneb = null!;
        string codiceivadestinatario = null!;
        string ufficiodogana = null!;


        /// <summary>
        /// Every setter assigns the value and raises OnPropertyChanged even when the new value
        /// equals the old one. The nameof argument keeps the raised name equal to the property name
        /// if the property is renamed.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int IdAttivita { get => idattivita; set { idattivita = value; OnPropertyChanged(nameof(IdAttivita)); } }
        /// <summary>
        /// The setter does no range check, so assigning a value with more digits, such as 20245,
        /// still succeeds. The attribute only marks the property for whatever inspects it.
        /// </summary>
        [CifreIntere(4)]
        public int Esercizio { get => esercizio; set { esercizio = value; OnPropertyChanged(nameof(Esercizio)); } }
        [CifreIntere(2)]
        public int Mese { get => mese; set { mese = value; OnPropertyChanged(nameof(Mese)); } }
        [LunghezzaMax(2)]
        public string TipoModello { get => tipomodello; set { tipomodello = value; OnPropertyChanged(nameof(TipoModello)); } }
        [LunghezzaMax(1)]
        public string TipoOperazione { get => tipooperazione; set { tipooperazione = value; OnPropertyChanged(nameof(TipoOperazione)); } }
        [CifreIntere(5)]
        public int? Progressivo { get => progressivo; set { progressivo = value; OnPropertyChanged(nameof(Progressivo)); } }
        [LunghezzaMax(4)]
        public string Stato { get => stato; set { stato = value; OnPropertyChanged(nameof(Stato)); } }
        [LunghezzaMax(12)]
        public string CodiceIva { get => codiceiva; set { codiceiva = value; OnPropertyChanged(nameof(CodiceIva)); } }
        /// <summary>
        /// The value is stored as given, so 1234.56 stays 1234.56, because the setter does no
        /// rounding or truncation.
        /// </summary>
        [CifreIntere(13),CifreDecimali(0)]
        public decimal? AmmontareOperazione { get => ammontareoperazione; set { ammontareoperazione = value; OnPropertyChanged(nameof(AmmontareOperazione)); } }
        [CifreIntere(13), CifreDecimali(0)]
        public decimal? AmmontareOperazioneValuta { get => ammontareoperazionevaluta; set { ammontareoperazionevaluta = value; OnPropertyChanged(nameof(AmmontareOperazioneValuta)); } }
        [LunghezzaMax(1)]
        public string NaturaTransazione { get => naturatransazione; set { naturatransazione = value; OnPropertyChanged(nameof(NaturaTransazione)); } }
        [LunghezzaMax(10)]
        public string NomenclaturaCombinata { get => nomenclaturacombinata; set { nomenclaturacombinata = value; OnPropertyChanged(nameof(NomenclaturaCombinata)); } }
        [CifreIntere(10), CifreDecimali(0)]
        public decimal? MassaNetta { get => massanetta; set { massanetta = value; OnPropertyChanged(nameof(MassaNetta)); } }
        [CifreIntere(10), CifreDecimali(0)]
        public decimal? UnitaSupplementari { get => unitasupplementari; set { unitasupplementari = value; OnPropertyChanged(nameof(UnitaSupplementari)); } }
        [CifreIntere(13), CifreDecimali(0)]
        public decimal? ValoreStatistico { get => valorestatistico; set { valorestatistico = value; OnPropertyChanged(nameof(ValoreStatistico)); } }
        [LunghezzaMax(3)]
        public string CondizioniConsegna { get => condizioniconsegna; set { condizioniconsegna = value; OnPropertyChanged(nameof(CondizioniConsegna)); } }
        [LunghezzaMax(1)]
        public string ModalitaErogazione { get => modalitaerogazione; set { modalitaerogazione = value; OnPropertyChanged(nameof(ModalitaErogazione)); } }
        [CifreIntere(1)]
        public int? ModoTrasporto { get => modotrasporto; set { modotrasporto = value; OnPropertyChanged(nameof(ModoTrasporto)); } }
        [LunghezzaMax(4)]
        public string PaeseProvenienza { get => paeseprovenienza; set { paeseprovenienza = value; OnPropertyChanged(nameof(PaeseProvenienza)); } }
        [LunghezzaMax(4)]
        public string PaeseDestinazione { get => paesedestinazione; set { paesedestinazione = value; OnPropertyChanged(nameof(PaeseDestinazione)); } }
        [LunghezzaMax(2)]
        public string ProvinciaOrigine { get => provinciaorigine; set { provinciaorigine = value; OnPropertyChanged(nameof(ProvinciaOrigine)); } }
        [LunghezzaMax(4)]
        public string PaeseOrigine { get => paeseorigine; set { paeseorigine = value; OnPropertyChanged(nameof(PaeseOrigine)); } }
        [LunghezzaMax(2)]
        public string ProvinciaDestinazione { get => provinciadestinazione; set { provinciadestinazione = value; OnPropertyChanged(nameof(ProvinciaDestinazione)); } }
        [CifreIntere(2)]
        public int? MeseRiferimento { get => meseriferimento; set { meseriferimento = value; OnPropertyChanged(nameof(MeseRiferimento)); } }
        [CifreIntere(1)]
        public int? TrimestreRiferimento { get => trimestreriferimento; set { trimestreriferimento = value; OnPropertyChanged(nameof(TrimestreRiferimento)); } }
        /// <summary>
        /// Only two digits are allowed, so the reference year is held without bridator century.
        /// </summary>
        [CifreIntere(2)]
        public int? AnnoRiferimento { get => annoriferimento; set { annoriferimento = value; OnPropertyChanged(nameof(AnnoRiferimento)); } }
        [LunghezzaMax(15)]
        public string NumeroFattura { get => numerofattura; set { numerofattura = value; OnPropertyChanged(nameof(NumeroFattura)); } }
        public DateTime? DataFattura { get => datafattura; set { datafattura = value; OnPropertyChanged(nameof(DataFattura)); } }
        [CifreIntere(6)]
        public int? CodiceServizio { get => codiceservizio; set { codiceservizio = value; OnPropertyChanged(nameof(CodiceServizio)); } }
        [LunghezzaMax(1)]
        public string ModalitaIncasso { get => modalitaincasso; set { modalitaincasso = value; OnPropertyChanged(nameof(ModalitaIncasso)); } }
        [CifreIntere(6)]
        public int? SezioneDoganale { get => sezionedoganale; set { sezionedoganale = value; OnPropertyChanged(nameof(SezioneDoganale)); } }
        [CifreIntere(6)]
        public int? ProtocolloDichiarazione { get => protocollodichiarazione; set { protocollodichiarazione = value; OnPropertyChanged(nameof(ProtocolloDichiarazione)); } }
        [CifreIntere(5)]
        public int? ProgressivoSezione { get => progressivosezione; set { progressivosezione = value; OnPropertyChanged(nameof(ProgressivoSezione)); } }

        /// <summary>
        /// IdPrimaNota has no attribute and the indexer does not check it, so null is accepted.
        /// </summary>
        public int? IdPrimaNota { get => idprimanota; set { idprimanota = value; OnPropertyChanged(nameof(IdPrimaNota)); } }
        [LunghezzaMax(1)]
        public string NaturaTransazioneB { get => naturatransazioneb; set { naturatransazioneb = value; OnPropertyChanged(nameof(NaturaTransazioneB)); } }
        [LunghezzaMax(12)]
        public string CodiceIvaDestinatario { get => codiceivadestinatario; set { codiceivadestinatario = value; OnPropertyChanged(nameof(CodiceIvaDestinatario)); } }



        /// <summary>
        /// The record-wide error is always null, so IDataErrorInfo consumers see only the
        /// per-column messages from the indexer.
        /// </summary>
        public string Error => null!;

        /// <summary>
        /// Takes a property name and returns the required-field message for that property, or null.
        /// All four checks run on every call, whatever name is passed.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so that a record corrected since the last query becomes
                // valid again. Any failing check below clears it.
                IsValid = true;
                string campoobbligatorio = "Campo obbligatorio";
                string error =null!;
                // Example: with IdAttivita 0 and Esercizio 2024, asking for Mese when Mese is 3
                // returns null but leaves IsValid false, because the IdAttivita check still runs.
                if (IdAttivita == 0) { IsValid = false; if (columnName == nameof(IdAttivita)) error = campoobbligatorio; }
                if (Esercizio == 0) { IsValid = false; if (columnName == nameof(Esercizio)) error = campoobbligatorio; }
                // Zero is the unset default for Mese. This check does not bound the value, so 13
                // passes.
                if (Mese == 0) { IsValid = false; if (columnName == nameof(Mese)) error = campoobbligatorio; }
                // Both null, which is the field's initial state, and "" count as missing. A string
                // of spaces passes.
                if (String.IsNullOrEmpty(TipoModello)) { IsValid = false; if (columnName == nameof(TipoModello)) error = campoobbligatorio; }
                // Returns null when the requested column has no error or is not one of the four
                // checked. The ! only suppresses the nullable warning.
                return error!;
            }
        }

        /// <summary>
        /// UfficioDogana uses the same notify pattern but has no attribute and is not checked by
        /// the indexer.
        /// </summary>
        public string UfficioDogana { get=>ufficiodogana; set { ufficiodogana = value; OnPropertyChanged(nameof(UfficioDogana)); } }
    }
}
