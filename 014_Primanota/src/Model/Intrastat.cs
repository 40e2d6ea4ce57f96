/*
 * Models one Intrastat declaration line: period, model and operation type, a VAT code, amounts,
 * goods and transport codes, invoice data and customs references. Each setter stores its value and
 * then notifies by property name through ZENRELORModel. Attributes declare a text length or digit
 * counts for each field. The IDataErrorInfo indexer requires a nonzero IdAttivita, Mese and
 * Esercizio and a non-empty TipoModello. It rewrites the inherited IsValid flag for the whole
 * record on every call. UfficioDogana, declared after the indexer, carries no attribute and no
 * check.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Primanota.Model
{
    public class Intrastat : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Each backing field is written only through its property, so every change made through
        /// the public API raises a notification.
        /// </summary>
        private int id;
        private int idattivita;
        private int esercizio;
        private int mese;
        private string tipomodello;
        private string tipooperazione;
        private int? progressivo;
        private string stato;
        private string codiceiva;
        /// <summary>
        /// Nullable amounts can stay null; validation never inspects any of them.
        /// </summary>
        private Decimal? ammontareoperazione;
        private Decimal? ammontareoperazionevaluta;
        private string naturatransazione;
        private string nomenclaturacombinata;
        private Decimal? massanetta;
        private Decimal? unitasupplementari;
        private Decimal? valorestatistico;
        private string condizioniconsegna;
        private string modalitaerogazione;
        private int? modotrasporto;
        private string paeseprovenienza;
        private string paesedestinazione;
        private string provinciaorigine;
        private string paeseorigine;
        private string provinciadestinazione;
        private int? meseriferimento;
        private int? trimestreriferimento;
        private int? annoriferimento;
        private string numerofattura;
        private DateTime? datafattura;
        private int? codiceservizio;
        private string modalitaincasso;
        private int? sezionedoganale;
        private int? protocollodichiarazione;
        private int? progressivosezione;
        private int? idprimanota;


        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdAttivita { get { return idattivita; } set { idattivita = value; OnPropertyChanged("IdAttivita"); } }
        /// <summary>
        /// Four integer digits are declared; the indexer rejects only 0.
        /// </summary>
        [CifreIntere(4)]
        public int Esercizio { get { return esercizio; } set { esercizio = value; OnPropertyChanged("Esercizio"); } }
        /// <summary>
        /// Two integer digits are declared. The indexer rejects only 0, and any other int passes
        /// here.
        /// </summary>
        [CifreIntere(2)]
        public int Mese { get { return mese; } set { mese = value; OnPropertyChanged("Mese"); } }
        /// <summary>
        /// Two characters, and the only required text field in this class.
        /// </summary>
        [LunghezzaMax(2)]
        public string TipoModello { get { return tipomodello; } set { tipomodello = value; OnPropertyChanged("TipoModello"); } }
        [LunghezzaMax(1)]
        public string TipoOperazione { get { return tipooperazione; } set { tipooperazione = value; OnPropertyChanged("TipoOperazione"); } }
        /// <summary>
        /// Nullable, with five integer digits, and not required.
        /// </summary>
        [CifreIntere(5)]
        public int? Progressivo { get { return progressivo; } set { progressivo = value; OnPropertyChanged("Progressivo"); } }
        /// <summary>
        /// The country fields Stato, PaeseProvenienza, PaeseDestinazione and PaeseOrigine each
        /// declare four characters.
        /// </summary>
        [LunghezzaMax(4)]
        public string Stato { get { return stato; } set { stato = value; OnPropertyChanged("Stato"); } }
        /// <summary>
        /// Twelve characters; optional for validation.
        /// </summary>
        [LunghezzaMax(12)]
        public string CodiceIva { get { return codiceiva; } set { codiceiva = value; OnPropertyChanged("CodiceIva"); } }
        /// <summary>
        /// Thirteen integer and zero decimal digits mean whole units only, for example 1250 rather
        /// than 1250.50. The indexer does not check or round the value.
        /// </summary>
        [CifreIntere(13)]
        [CifreDecimali(0)]
        public Decimal? AmmontareOperazione { get { return ammontareoperazione; } set { ammontareoperazione = value; OnPropertyChanged("AmmontareOperazione"); } }
        [CifreIntere(13)]
        [CifreDecimali(0)]
        public Decimal? AmmontareOperazioneValuta { get { return ammontareoperazionevaluta; } set { ammontareoperazionevaluta = value; OnPropertyChanged("AmmontareOperazioneValuta"); } }
        [LunghezzaMax(1)]
        public string NaturaTransazione { get { return naturatransazione; } set { naturatransazione = value; OnPropertyChanged("NaturaTransazione"); } }
        [LunghezzaMax(10)]
        public string NomenclaturaCombinata { get { return nomenclaturacombinata; } set { nomenclaturacombinata = value; OnPropertyChanged("NomenclaturaCombinata"); } }
        /// <summary>
        /// Like the amounts, MassaNetta and UnitaSupplementari declare zero decimal digits, but
        /// with ten integer digits.
        /// </summary>
        [CifreIntere(10)]
        [CifreDecimali(0)]
        public Decimal? MassaNetta { get { return massanetta; } set { massanetta = value; OnPropertyChanged("MassaNetta"); } }
        [CifreIntere(10)]
        [CifreDecimali(0)]
        public Decimal? UnitaSupplementari { get { return unitasupplementari; } set { unitasupplementari = value; OnPropertyChanged("UnitaSupplementari"); } }
        /// <summary>
        /// Same format as the amounts: thirteen integer digits and no decimals.
        /// </summary>
        [CifreIntere(13)]
        [CifreDecimali(0)]
        public Decimal? ValoreStatistico { get { return valorestatistico; } set { valorestatistico = value; OnPropertyChanged("ValoreStatistico"); } }
        /// <summary>
        /// Three characters; CondizioniConsegna, like every other field after TipoModello, is not
        /// required.
        /// </summary>
        [LunghezzaMax(3)]
        public string CondizioniConsegna { get { return condizioniconsegna; } set { condizioniconsegna = value; OnPropertyChanged("CondizioniConsegna"); } }
        [LunghezzaMax(1)]
        public string ModalitaErogazione { get { return modalitaerogazione; } set { modalitaerogazione = value; OnPropertyChanged("ModalitaErogazione"); } }
        /// <summary>
        /// A single integer digit; null means not given.
        /// </summary>
        [CifreIntere(1)]
        public int? ModoTrasporto { get { return modotrasporto; } set { modotrasporto = value; OnPropertyChanged("ModoTrasporto"); } }
        [LunghezzaMax(4)]
        public string PaeseProvenienza { get { return paeseprovenienza; } set { paeseprovenienza = value; OnPropertyChanged("PaeseProvenienza"); } }
        [LunghezzaMax(4)]
        public string PaeseDestinazione { get { return paesedestinazione; } set { paesedestinazione = value; OnPropertyChanged("PaeseDestinazione"); } }
        /// <summary>
        /// The two province fields declare two characters each.
        /// </summary>
        [LunghezzaMax(2)]
        public string ProvinciaOrigine { get { return provinciaorigine; } set { provinciaorigine = value; OnPropertyChanged("ProvinciaOrigine"); } }

        [LunghezzaMax(4)]
        public string PaeseOrigine { get { return paeseorigine; } set { paeseorigine = value; OnPropertyChanged("PaeseOrigine"); } }
        [LunghezzaMax(2)]
        public string ProvinciaDestinazione { get { return provinciadestinazione; } set { provinciadestinazione = value; OnPropertyChanged("ProvinciaDestinazione"); } }
        /// <summary>
        /// MeseRiferimento, TrimestreRiferimento and AnnoRiferimento are all nullable.
        /// AnnoRiferimento declares two integer digits, unlike Esercizio's four.
        /// </summary>
        [CifreIntere(2)]
        public int? MeseRiferimento { get { return meseriferimento; } set { meseriferimento = value; OnPropertyChanged("MeseRiferimento"); } }
        [CifreIntere(1)]
        public int? TrimestreRiferimento { get { return trimestreriferimento; } set { trimestreriferimento = value; OnPropertyChanged("TrimestreRiferimento"); } }
        [CifreIntere(2)]
        public int? AnnoRiferimento { get { return annoriferimento; } set { annoriferimento = value; OnPropertyChanged("AnnoRiferimento"); } }
        /// <summary>
        /// Fifteen characters; not required.
        /// </summary>
        [LunghezzaMax(15)]
        public string NumeroFattura { get { return numerofattura; } set { numerofattura = value; OnPropertyChanged("NumeroFattura"); } }
        /// <summary>
        /// Nullable with no attribute; null means no invoice date.
        /// </summary>
        public DateTime? DataFattura { get { return datafattura; } set { datafattura = value; OnPropertyChanged("DataFattura"); } }
        /// <summary>
        /// CodiceServizio, SezioneDoganale and ProtocolloDichiarazione declare six integer digits
        /// each, and ProgressivoSezione declares five.
        /// </summary>
        [CifreIntere(6)]
        public int? CodiceServizio { get { return codiceservizio; } set { codiceservizio = value; OnPropertyChanged("CodiceServizio"); } }
        [LunghezzaMax(1)]
        public string ModalitaIncasso { get { return modalitaincasso; } set { modalitaincasso = value; OnPropertyChanged("ModalitaIncasso"); } }
        [CifreIntere(6)]
        public int? SezioneDoganale { get { return sezionedoganale; } set { sezionedoganale = value; OnPropertyChanged("SezioneDoganale"); } }
        [CifreIntere(6)]
        public int? ProtocolloDichiarazione { get { return protocollodichiarazione; } set { protocollodichiarazione = value; OnPropertyChanged("ProtocolloDichiarazione"); } }
        [CifreIntere(5)]
        public int? ProgressivoSezione { get { return progressivosezione; } set { progressivosezione = value; OnPropertyChanged("ProgressivoSezione"); } }
        /// <summary>
        /// Nullable, so a line can exist without this link.
        /// </summary>
        public int? IdPrimaNota { get { return idprimanota; } set { idprimanota = value; OnPropertyChanged("IdPrimaNota"); } }

        /// <summary>
        /// Always null, so only per-field messages from the indexer are available.
        /// </summary>
        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // The four checks are independent and all run. msg is set only in the branch whose
                // name matches columnName, so at most one message is returned. Example: IdAttivita
                // 3, Mese 0, Esercizio 0, TipoModello "A". Asking for "Mese" returns "Campo
                // obbligatorio", asking for "IdAttivita" returns null, and IsValid ends up false
                // both times.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string msg = null;
                if (IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita") { msg = errore; }
                }
                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == "Mese") { msg = errore; }
                }
                if (Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio") { msg = errore; }
                }
                // Only null and "" fail; a TipoModello of spaces passes.
                if (String.IsNullOrEmpty(TipoModello))
                {
                    IsValid = false;
                    if (columnName == "TipoModello") { msg = errore; }
                }
                // Columns without a check, such as Stato, always return null here.
                return msg;
            }
        }

        /// <summary>
        /// Declared after the indexer, with no length attribute and no required check.
        /// </summary>
        private string ufficiodogana;
        public string UfficioDogana { get { return ufficiodogana; } set { ufficiodogana = value; OnPropertyChanged("UfficioDogana"); } }
    }
}
