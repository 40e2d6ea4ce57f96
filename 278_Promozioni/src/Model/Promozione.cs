/*
 * Defines bindable models for a promotion: a header with code, description, validity dates, an
 * optional flag and a collection of detail lines, and a detail-line type with optional listino,
 * cliente, articolo and gruppo targets, a price, three discounts, two quantities, a discount type
 * and an amount. Both derive from ZENRELORModel, call its OnPropertyChanged from every setter and
 * set its IsValid flag inside their IDataErrorInfo indexers, so a bound view learns about both
 * edits and validity through that base. The header checks four required fields, while the detail
 * line reports no errors. Four smaller classes hold lookup rows as plain auto-properties and raise
 * no change notifications.
 */
using System;
using System.ComponentModel;
using System.Data.Common;
using Libreria;
using System.Collections.ObjectModel;
using LibreriaMagazzino;

namespace Promozioni.Model
{
    /// <summary>
    /// Header of a promotion; bridator detail lines live in ListaDettaglio and are bound through
    /// property-change notification.
    /// </summary>
    public class Promozioni : ZENRELORModel, IDataErrorInfo
    {
        int id;
        Int16 idazienda;
        string codicepromozione;
        string descrizione;
        DateTime datainiziovalidita;
        DateTime datafinevalidita;
        /// <summary>
        /// Nothing in this class creates the collection, so ListaDettaglio stays null until a
        /// caller assigns one.
        /// </summary>
        ObservableCollection<Promozioniarticoli> listadettaglio;
        /// <summary>
        /// Nullable, so it has three states; null is kept apart from false and is never treated as
        /// either by this class.
        /// </summary>
        bool? swprezziivati;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // The literal must match the property name exactly, because listeners match
                // notifications by name; a property renamed without updating its literal no longer
                // notifies under its new name.
                OnPropertyChanged("Id");
            }
        }
        public Int16 IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// The limit of 20 is declared only as an attribute; the setter itself stores any string,
        /// whatever its length, including null.
        /// </summary>
        [LunghezzaMax(20)]
        public string CodicePromozione
        {
            get { return codicepromozione; }
            set
            {
                codicepromozione = value;
                OnPropertyChanged("CodicePromozione");
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public DateTime DataInizioValidita
        {
            get { return datainiziovalidita; }
            set
            {
                datainiziovalidita = value;
                OnPropertyChanged("DataInizioValidita");
            }
        }
        public DateTime DataFineValidita
        {
            get { return datafinevalidita; }
            set
            {
                datafinevalidita = value;
                OnPropertyChanged("DataFineValidita");
            }
        }
        /// <summary>
        /// Notification fires only when the whole collection is replaced; adding or removing lines
        /// is reported by the ObservableCollection's own CollectionChanged event, not by this
        /// setter.
        /// </summary>
        public ObservableCollection<Promozioniarticoli> ListaDettaglio
        {
            get { return listadettaglio; }
            set
            {
                listadettaglio = value;
                OnPropertyChanged("ListaDettaglio");
            }
        }
        public bool? swPrezziIvati
        {
            get { return swprezziivati; }
            set
            {
                swprezziivati = value;
                OnPropertyChanged("swPrezziIvati");
            }
        }

        /// <summary>
        /// Always null, so no object-level message is ever shown; all messages come from the
        /// per-column indexer below.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }


        /// <summary>
        /// Each call re-evaluates all four required fields whatever column is asked for, so IsValid
        /// always reflects the whole header, while the returned text concerns only the requested
        /// column. Example: with CodicePromozione empty and Descrizione filled, asking for
        /// "Descrizione" returns null but still leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string s = "Campo obbligatorio";
                string error = null;
                // IsNullOrEmpty lets a string of spaces through, so a blank-looking code still
                // counts as present.
                if (string.IsNullOrEmpty(CodicePromozione))
                {IsValid = false;
                    if (columnName == "CodicePromozione") error = s;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {IsValid = false;
                    if (columnName == "Descrizione") error = s;
                }
                // DateTime.MinValue is the default for an unassigned DateTime, so a date that was
                // never set counts as missing; only presence is checked here, not the order of the
                // two dates.
                if (DataInizioValidita == DateTime.MinValue)
                {IsValid = false;
                    if (columnName == "DataInizioValidita") error = s;
                }
                if (DataFineValidita == DateTime.MinValue)
                {IsValid = false;
                    if (columnName == "DataFineValidita") error = s;
                }

                // Each column name matches at most one check, so at most one message is returned,
                // and every other column gets null.
                return error;
            }
        }

        
    }

    /// <summary>
    /// One detail line of a promotion. Listino, cliente, articolo and gruppo merceologico ids are
    /// all nullable, so a line may target any combination of them; each description field sits
    /// beside bridator id.
    /// </summary>
    public class Promozioniarticoli : ZENRELORModel, IDataErrorInfo
    {
        int id;
        int idpromozioni;
        /// <summary>
        /// The four target ids are nullable, so null means that dimension was not chosen for this
        /// line; none of them is required by the indexer.
        /// </summary>
        int? idlistinovendita;
        string descrizionelistino;
        int? idcliente;
        /// <summary>
        /// Holds the text that goes with IdCliente; the setter keeps it in step with nothing, so
        /// callers must fill both.
        /// </summary>
        string ragionprinevanecliente;
        int? idarticolo;
        string descrizionearticolo;
        int? idgruppomerceologico;
        string descrizionegruppo;
        decimal? prezzovendita;
        decimal? sconto01;
        decimal? sconto02;
        decimal? sconto03;
        decimal? quantitapromozione;
        decimal? quantitasconto;
        /// <summary>
        /// Stored as free text; nothing in this class limits which values it may take or links it
        /// to the discount amounts.
        /// </summary>
        string tiposconto;
        decimal? scontoimporto;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdPromozioni
        {
            get { return idpromozioni; }
            set
            {
                idpromozioni = value;
                OnPropertyChanged("IdPromozioni");
            }
        }
        public int? IdListinoVendita
        {
            get { return idlistinovendita; }
            set
            {
                idlistinovendita = value;
                OnPropertyChanged("IdListinoVendita");
            }
        }
        public string Descrizionelistino
        {
            get { return descrizionelistino; }
            set
            {
                descrizionelistino = value;
                OnPropertyChanged("Descrizionelistino");
            }
        }
        public int? IdCliente
        {
            get { return idcliente; }
            set
            {
                idcliente = value;
                OnPropertyChanged("IdCliente");
            }
        }
        public string RagionprineVanecliente
        {
            get { return ragionprinevanecliente; }
            set
            {
                ragionprinevanecliente = value;
                OnPropertyChanged("RagionprineVanecliente");
            }
        }
        public int? IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }
        public string Descrizionearticolo
        {
            get { return descrizionearticolo; }
            set
            {
                descrizionearticolo = value;
                OnPropertyChanged("Descrizionearticolo");
            }
        }
        public int? IdGruppoMerceologico
        {
            get { return idgruppomerceologico; }
            set
            {
                idgruppomerceologico = value;
                OnPropertyChanged("IdGruppoMerceologico");
            }
        }
        public string Descrizionegruppo
        {
            get { return descrizionegruppo; }
            set
            {
                descrizionegruppo = value;
                OnPropertyChanged("Descrizionegruppo");
            }
        }
        /// <summary>
        /// The digit counts are declared only as attributes; the setter stores the decimal as
        /// given, with no rounding or truncation.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public decimal? PrezzoVendita
        {
            get { return prezzovendita; }
            set
            {
                prezzovendita = value;
                OnPropertyChanged("PrezzoVendita");
            }
        }
        /// <summary>
        /// All three discount fields carry the same digit attributes and are independent, so any of
        /// them may be null while the others hold values.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Sconto01
        {
            get { return sconto01; }
            set
            {
                sconto01 = value;
                OnPropertyChanged("Sconto01");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Sconto02
        {
            get { return sconto02; }
            set
            {
                sconto02 = value;
                OnPropertyChanged("Sconto02");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Sconto03
        {
            get { return sconto03; }
            set
            {
                sconto03 = value;
                OnPropertyChanged("Sconto03");
            }
        }

        /// <summary>
        /// Both quantity fields share the same digit attributes as the discounts and are stored
        /// without checks.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? QuantitaPromozione
        {
            get { return quantitapromozione; }
            set
            {
                quantitapromozione = value;
                OnPropertyChanged("QuantitaPromozione");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? QuantitaSconto
        {
            get { return quantitasconto; }
            set
            {
                quantitasconto = value;
                OnPropertyChanged("QuantitaSconto");
            }
        }
        public string TipoSconto
        {
            get { return tiposconto; }
            set
            {
                tiposconto = value;
                OnPropertyChanged("TipoSconto");
            }
        }

        /// <summary>
        /// Allows one more whole digit than the percentage-style fields, and is stored
        /// independently of TipoSconto.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ScontoImporto
        {
            get { return scontoimporto; }
            set
            {
                scontoimporto = value;
                OnPropertyChanged("ScontoImporto");
            }
        }
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Every column reports no error, and each query resets IsValid to true, so a detail line
        /// never blocks validation on its own.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string s = null;
                return s;
            }
        }

    }

    /// <summary>
    /// Plain row with no notification; edits made after binding are not pushed to a view.
    /// </summary>
    public class Listinovendita
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// IdProduttore and IdGruppoMerce are nullable, so an article may lack either reference while
    /// still having the matching text fields set.
    /// </summary>
    public class Articoli
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public Int16? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public string Produttore { get; set; }
        public int? IdGruppoMerce { get; set; }
        public string GruppoMerce { get; set; }        
    }

    /// <summary>
    /// IdParent is nullable, so a group may carry no parent value.
    /// </summary>
    public class GruppiMerceologici
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? IdParent { get; set; }
    }

    /// <summary>
    /// Derives from ZENRELORModel, but its auto-properties never call OnPropertyChanged, so changes
    /// to them raise no notification.
    /// </summary>
    public class ListaBarcode : ZENRELORModel
    {
        public int IdArticolo { get; set; }
        public string CodiceBarCode { get; set; }
    }
}
