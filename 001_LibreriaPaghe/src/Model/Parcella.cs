/*
 * Holds one fee note for a client and company: the amounts of a calculation (fees, expenses,
 * contributions, withholding, VAT, net to pay and the 770 figures), the invoice number and date,
 * the detail lines in ListaDettaglio and the electronic-invoice data in DatiFe and DatiFeDoc. Each
 * amount is a stored nullable decimal assigned from outside; no property here derives one value
 * from another, so editing a detail line updates no total. Every setter raises change notification
 * with its property name. The indexer checks the five fields a calculation needs and sets the
 * inherited IsValid for the whole record. RigoDocumento is a plain row of amounts keyed by
 * IdParcella.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Reflection.Metadata;
using LibreriaMagazzino.Model;

namespace LibreriaPaghe.Model
{
    /// <summary>
    /// Fee note with bridator computed totals; the Cifre attributes bound amounts to 6 integer and 2
    /// decimal digits, percentages to 3 and 2.
    /// </summary>
    public class Parcella : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private short idazienda;
        private short idcliente;
        private System.DateTime datacalcolo;
        private int mesecalcolo;
        /// <summary>
        /// All monetary fields are nullable, so "not set" stays distinct from zero. The Cifre
        /// attributes on the matching properties declare their digit limits.
        /// </summary>
        private System.Nullable<decimal> onorari;
        private System.Nullable<decimal> speseimponibili;
        private System.Nullable<decimal> totaleonorari;
        private System.Nullable<decimal> spesestudio;
        private System.Nullable<decimal> percentualecontribprev;
        private System.Nullable<decimal> contributiprevidenziali;
        private System.Nullable<decimal> totalesoggettoritenuta;
        private System.Nullable<decimal> percentualeritenacconto;
        private System.Nullable<decimal> ritenutaacconto;
        private System.Nullable<decimal> ritenutenonsoggette;
        private System.Nullable<decimal> ritenutenonsoggetteiva;
        private System.Nullable<decimal> cassaprevidenziale;
        private System.Nullable<decimal> soggettoiva;
        private string codiceiva;
        private System.Nullable<decimal> impostaiva;
        private System.Nullable<decimal> speseanticipate;
        private System.Nullable<decimal> totale;
        private System.Nullable<decimal> nettodapagare;
        private System.Nullable<decimal> compensi770;
        private System.Nullable<decimal> rimborsi770;
        private System.Nullable<decimal> totale770;
        private System.Nullable<decimal> nonsoggetto770;
        private string tipocalcolo;
        private System.Nullable<decimal> compenso;
        private string cliente;
        private System.Nullable<int> numerofattura;
        /// <summary>
        /// Nullable, unlike DataCalcolo, and not checked by the validator, so a note can be valid
        /// before it has an invoice date.
        /// </summary>
        private System.Nullable<System.DateTime> datafattura;
        private string descrizioneiva;
        private System.Nullable<int> iddatife;
        private string daticliente;
        private string tipodoc;
        /// <summary>
        /// Not created in this class, so it stays null until a caller assigns a collection.
        /// </summary>
        private ObservableCollection<Movimentiparcellazione> listadettaglio;
        /// <summary>
        /// Held separately from iddatife; neither setter touches the other field.
        /// </summary>
        private Datife datife;
        private Datifedocumenti datifedoc;

        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        public short IdAzienda
        {
            get { return this.idazienda; }
            set
            {
                this.idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }

        public short IdCliente
        {
            get { return this.idcliente; }
            set
            {
                this.idcliente = value;
                this.OnPropertyChanged("IdCliente");
            }
        }

        /// <summary>
        /// Non-nullable, so an unset value is DateTime.MinValue, which the validator treats as
        /// missing.
        /// </summary>
        public System.DateTime DataCalcolo
        {
            get { return this.datacalcolo; }
            set
            {
                this.datacalcolo = value;
                this.OnPropertyChanged("DataCalcolo");
            }
        }

        /// <summary>
        /// The validator rejects only 0; there is no range check, so any other int passes.
        /// </summary>
        public int MeseCalcolo
        {
            get { return this.mesecalcolo; }
            set
            {
                this.mesecalcolo = value;
                this.OnPropertyChanged("MeseCalcolo");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> Onorari
        {
            get { return this.onorari; }
            set
            {
                this.onorari = value;
                this.OnPropertyChanged("Onorari");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> SpeseImponibili
        {
            get { return this.speseimponibili; }
            set
            {
                this.speseimponibili = value;
                this.OnPropertyChanged("SpeseImponibili");
            }
        }

        /// <summary>
        /// Stored like every other total here rather than summed from Onorari and SpeseImponibili,
        /// so it holds whatever was last assigned.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> TotaleOnorari
        {
            get { return this.totaleonorari; }
            set
            {
                this.totaleonorari = value;
                this.OnPropertyChanged("TotaleOnorari");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> SpeseStudio
        {
            get { return this.spesestudio; }
            set
            {
                this.spesestudio = value;
                this.OnPropertyChanged("SpeseStudio");
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> PercentualeContribPrev
        {
            get { return this.percentualecontribprev; }
            set
            {
                this.percentualecontribprev = value;
                this.OnPropertyChanged("PercentualeContribPrev");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> ContributiPrevidenziali
        {
            get { return this.contributiprevidenziali; }
            set
            {
                this.contributiprevidenziali = value;
                this.OnPropertyChanged("ContributiPrevidenziali");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> TotaleSoggettoRitenuta
        {
            get { return this.totalesoggettoritenuta; }
            set
            {
                this.totalesoggettoritenuta = value;
                this.OnPropertyChanged("TotaleSoggettoRitenuta");
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> PercentualeRitenAcconto
        {
            get { return this.percentualeritenacconto; }
            set
            {
                this.percentualeritenacconto = value;
                this.OnPropertyChanged("PercentualeRitenAcconto");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> RitenutaAcconto
        {
            get { return this.ritenutaacconto; }
            set
            {
                this.ritenutaacconto = value;
                this.OnPropertyChanged("RitenutaAcconto");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> RitenuteNonSoggette
        {
            get { return this.ritenutenonsoggette; }
            set
            {
                this.ritenutenonsoggette = value;
                this.OnPropertyChanged("RitenuteNonSoggette");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> RitenuteNonSoggetteIVA
        {
            get { return this.ritenutenonsoggetteiva; }
            set
            {
                this.ritenutenonsoggetteiva = value;
                this.OnPropertyChanged("RitenuteNonSoggetteIVA");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> CassaPrevidenziale
        {
            get { return this.cassaprevidenziale; }
            set
            {
                this.cassaprevidenziale = value;
                this.OnPropertyChanged("CassaPrevidenziale");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> SoggettoIva
        {
            get { return this.soggettoiva; }
            set
            {
                this.soggettoiva = value;
                this.OnPropertyChanged("SoggettoIva");
            }
        }

        /// <summary>
        /// The limit of 10 matches Articoli.CodiceIva, so a code taken from an item fits here.
        /// </summary>
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return this.codiceiva; }
            set
            {
                this.codiceiva = value;
                this.OnPropertyChanged("CodiceIva");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> ImpostaIva
        {
            get { return this.impostaiva; }
            set
            {
                this.impostaiva = value;
                this.OnPropertyChanged("ImpostaIva");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> SpeseAnticipate
        {
            get { return this.speseanticipate; }
            set
            {
                this.speseanticipate = value;
                this.OnPropertyChanged("SpeseAnticipate");
            }
        }

        /// <summary>
        /// This is a settable stored amount, unlike Movimentiparcellazione.Totale, which is
        /// computed from quantity and value.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> Totale
        {
            get { return this.totale; }
            set
            {
                this.totale = value;
                this.OnPropertyChanged("Totale");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> NettoDaPagare
        {
            get { return this.nettodapagare; }
            set
            {
                this.nettodapagare = value;
                this.OnPropertyChanged("NettoDaPagare");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> Compensi770
        {
            get { return this.compensi770; }
            set
            {
                this.compensi770 = value;
                this.OnPropertyChanged("Compensi770");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> Rimborsi770
        {
            get { return this.rimborsi770; }
            set
            {
                this.rimborsi770 = value;
                this.OnPropertyChanged("Rimborsi770");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> Totale770
        {
            get { return this.totale770; }
            set
            {
                this.totale770 = value;
                this.OnPropertyChanged("Totale770");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> NonSoggetto770
        {
            get { return this.nonsoggetto770; }
            set
            {
                this.nonsoggetto770 = value;
                this.OnPropertyChanged("NonSoggetto770");
            }
        }

        /// <summary>
        /// A one-character code. The validator treats both null and an empty string as missing,
        /// while a single space passes.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoCalcolo
        {
            get { return this.tipocalcolo; }
            set
            {
                this.tipocalcolo = value;
                this.OnPropertyChanged("TipoCalcolo");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public System.Nullable<decimal> Compenso
        {
            get { return this.compenso; }
            set
            {
                this.compenso = value;
                this.OnPropertyChanged("Compenso");
            }
        }

        public string Cliente
        {
            get { return this.cliente; }
            set
            {
                this.cliente = value;
                this.OnPropertyChanged("Cliente");
            }
        }

        /// <summary>
        /// An int here, while Datife.NumeroFatturaPrincipale is a string of up to 20 characters.
        /// </summary>
        public System.Nullable<int> NumeroFattura
        {
            get { return this.numerofattura; }
            set
            {
                this.numerofattura = value;
                this.OnPropertyChanged("NumeroFattura");
            }
        }

        public System.Nullable<System.DateTime> DataFattura
        {
            get { return this.datafattura; }
            set
            {
                this.datafattura = value;
                this.OnPropertyChanged("DataFattura");
            }
        }
        public string DescrizioneIva
        {
            get
            {
                return descrizioneiva;
            }
            set
            {
                descrizioneiva = value;
                this.OnPropertyChanged("DescrizioneIva");
            }
        }
        /// <summary>
        /// Setting this id does not load or replace DatiFe; the caller keeps the id and the object
        /// in step.
        /// </summary>
        public int? IdDatiFe
        {
            get { return iddatife; }
            set
            {
                iddatife = value;
                this.OnPropertyChanged("IdDatiFe");
            }
        }

        #region IDataErrorInfo
        /// <summary>
        /// Null means there is no record-level message; only per-field messages come from the
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Every check runs on every call, whatever columnName asks for, so IsValid
                // describes the whole note. For example, an empty TipoCalcolo with columnName
                // "IdCliente" and a valid client returns null yet leaves IsValid false.
                IsValid = true;
                const string messaggio = "Campo obbligatorio";

                string result = null;

                if (this.IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda")
                        result = messaggio;
                }
                if (this.IdCliente == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCliente")
                        result = messaggio;
                }
                // An unset non-nullable date equals DateTime.MinValue, so that value counts as
                // missing.
                if (DataCalcolo == System.DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataCalcolo") result = messaggio;
                }
                // Zero is the int default, so a month that was never set is rejected.
                if (MeseCalcolo == 0)
                {
                    IsValid = false;
                    if (columnName == "MeseCalcolo") result = messaggio;
                }
                // IsNullOrEmpty covers both a never-assigned value and one cleared to "".
                if (string.IsNullOrEmpty(TipoCalcolo))
                {
                    IsValid = false;
                    if (columnName == "TipoCalcolo") result = messaggio;
                }

                return result;
            }
        }

        /// <summary>
        /// A free string that the validator does not check.
        /// </summary>
        public string DatiCliente
        {
            get { return daticliente; }
            set
            {
                daticliente = value;
                this.OnPropertyChanged("DatiCliente");
            }
        }

        public string TipoDoc
        {
            get { return tipodoc; }
            set
            {
                tipodoc = value;
                this.OnPropertyChanged("TipoDoc");
            }
        }

        /// <summary>
        /// Assigning a new collection raises ListaDettaglio. Adding or removing items raises only
        /// the collection's own CollectionChanged, and nothing in this class recalculates totals in
        /// response.
        /// </summary>
        public ObservableCollection<Movimentiparcellazione> ListaDettaglio
        {
            get { return listadettaglio; }
            set
            {
                listadettaglio = value;
                this.OnPropertyChanged("ListaDettaglio");
            }
        }

        /// <summary>
        /// Replacing the object raises DatiFe but does not update IdDatiFe.
        /// </summary>
        public Datife DatiFe
        {
            get { return datife; }
            set
            {
                datife = value;
                OnPropertyChanged("DatiFe");
            }
        }

        /// <summary>
        /// A single document reference kept beside DatiFe; it is not synchronised with
        /// DatiFe.ListaDocumenti.
        /// </summary>
        public Datifedocumenti DatiFeDoc
        {
            get { return datifedoc; }
            set
            {
                datifedoc = value;
                OnPropertyChanged("DatiFeDoc");
            }
        }
        #endregion
    }

    /// <summary>
    /// Uses plain auto-properties, so it raises no change notification and has no validation.
    /// </summary>
    public class RigoDocumento
    {
        /// <summary>
        /// Non-nullable, so it reads 0 until assigned.
        /// </summary>
        public int IdParcella { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// The amounts are nullable, as in Parcella, so a row can leave any of them unset.
        /// </summary>
        public decimal? Onorari { get; set; }
        public decimal? SpeseImponibili { get; set; }
        public decimal? SpeseAnticipate { get; set; }
    }
}
