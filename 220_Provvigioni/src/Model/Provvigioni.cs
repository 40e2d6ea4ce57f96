/*
 * Declares the data shapes used by the Provvigioni module. Some are flat rows with
 * auto-properties, such as Clienti, MovimentiMagazzino and the print classes. Others derive from
 * ZENRELORModel and use the inherited OnPropertyChanged and IsValid members. Each property with a
 * private backing field stores the value and then raises OnPropertyChanged with its own name.
 * Provvigionifatturaagente and Agentibudget also implement IDataErrorInfo and recompute IsValid
 * whenever a column is queried. In Agentibudget, DeltaImporto and DeltaPercentuale are recomputed
 * on every read from Fatturato and ImportoBudget, and the setters of those two inputs also raise
 * notifications for both derived names so bound views refresh.
 */
using Libreria;
using Microsoft.VisualBasic;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO.Compression;
using System.Windows.Documents;


namespace Provvigioni.Model
{
    // Model di riferimento ad Anagrafica di GestioneAnagrafica
    public class Clienti
    {
        /// <summary>
        /// Auto-properties only and no base class, so changes to a Clienti instance raise no
        /// notifications.
        /// </summary>
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string? RagionprineVane { get; set; }
        public int Codice { get; set; }
        public string? RicercaBreve { get; set; }
        public string? CodiceFiscale { get; set; }
        public string? PartitaIva { get; set; }
        public string? DescrizioneInterna { get; set; }
    }

    // Model per ElencoProvvigioni Table
    public class ElencoProvvigioni : ZENRELORModel
    {
        #region proprieta   
        /// <summary>
        /// Each setter raises OnPropertyChanged with a string literal equal to the property name. A
        /// renamed property needs its literal renamed too, or bound controls stop refreshing that
        /// column.
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(("Id")); }
        }
        public int IdAgente
        {
            get { return idagente; }
            set { idagente = value; OnPropertyChanged(("IdAgente")); }
        }
        public int CodiceAgente
        {
            get { return codiceagente; }
            set { codiceagente = value; OnPropertyChanged(("CodiceAgente")); }
        }
        public int IdCliente
        {
            get { return idcliente; }
            set { idcliente = value; OnPropertyChanged(("IdCliente")); }
        }
        public int CodiceCliente
        {
            get { return codicecliente; }
            set { codicecliente = value; OnPropertyChanged(("CodiceCliente")); }
        }
        public int IdMovimentoMagazzino
        {
            get { return idmovimentomagazzino; }
            set { idmovimentomagazzino = value; OnPropertyChanged(("IdMovimentoMagazzino")); }
        }
        public int IdDocumentoMagazzino
        {
            get { return iddocumentomagazzino; }
            set { iddocumentomagazzino = value; OnPropertyChanged(("IdDocumentoMagazzino")); }
        }
        public string DocumentoMagazzino
        {
            get { return documentomagazzino; }
            set { documentomagazzino = value;  OnPropertyChanged(("DocumentoMagazzino")); }
        }
        public string TipoDocumentoMagazzino
        {
            get { return tipodocumentomagazzino; }
            set { tipodocumentomagazzino = value; OnPropertyChanged(("TipoDocumentoMagazzino")); }
        }
        public int IdPartita
        {
            get { return idpartita; }
            set { idpartita = value; OnPropertyChanged(("IdPartita")); }
        }
        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged(("DataDocumento")); }
        }
        /// <summary>
        /// NumeroDocumento keeps the number as text and NumeroDocumentoNumero keeps a separate int;
        /// setting one does not update the other.
        /// </summary>
        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; OnPropertyChanged(("NumeroDocumento")); }
        }
        public int NumeroDocumentoNumero
        {
            get { return numerodocumentonumero; }
            set { numerodocumentonumero = value; OnPropertyChanged(("NumeroDocumentoNumero"));  }
        }
        /// <summary>
        /// Imponibile and Provvigione are non-nullable decimals that default to 0. Nothing here
        /// derives Provvigione from Imponibile, so both must be assigned.
        /// </summary>
        public decimal Imponibile
        {
            get { return imponibile; }
            set { imponibile = value; OnPropertyChanged(("Imponibile")); }
        }
        public decimal Provvigione
        {
            get { return provvigione; }
            set { provvigione = value; OnPropertyChanged(("Provvigione")); }
        }
        /// <summary>
        /// Nullable flag, so bindings see three states: true, false and null, which is also the
        /// default.
        /// </summary>
        public bool? swCalcoloBloccato
        {
            get { return swcalcolobloccato; }
            set { swcalcolobloccato = value; OnPropertyChanged(("swCalcoloBloccato")); }
        }
        public string? EsistenzaQuantita
        {
            get { return esistenzaquantita; }
            set { esistenzaquantita = value; OnPropertyChanged(("EsistenzaQuantita")); }
        }
        /// <summary>
        /// ImportoFtAgente is kept apart from ListaFtAgente. Nothing here sums the collection into
        /// it, so the two can differ until it is assigned.
        /// </summary>
        public decimal? ImportoFtAgente
        {
            get { return importoftagente; }
            set { importoftagente = value; OnPropertyChanged(("ImportoFtAgente")); }
        }
        /// <summary>
        /// Assigning a new collection raises ListaFtAgente. Adding or removing items in the
        /// existing ObservableCollection raises only that collection's CollectionChanged. The field
        /// is null until assigned.
        /// </summary>
        public ObservableCollection<Provvigionifatturaagente> ListaFtAgente
        {
            get { return listaftagente; }
            set { listaftagente = value; OnPropertyChanged(("ListaFtAgente")); }
        }
        #endregion

        #region campi
        private int id;
        private int idagente;
        private int codiceagente;
        private int idcliente;
        private int codicecliente;
        private int idmovimentomagazzino;
        private int iddocumentomagazzino;
        /// <summary>
        /// These fields are nullable String while the DocumentoMagazzino and TipoDocumentoMagazzino
        /// properties return string, so the getters return null until a value is set.
        /// </summary>
        private String? documentomagazzino;
        private String? tipodocumentomagazzino;
        private int idpartita;      // sia fatture che note credito
        private DateTime datadocumento;
        private String? numerodocumento;
        private int numerodocumentonumero;
        private decimal imponibile;
        private decimal provvigione;
        private bool? swcalcolobloccato;
        private String? esistenzaquantita;
        private decimal? importoftagente;
        private ObservableCollection<Provvigionifatturaagente> listaftagente;
        #endregion

    }

    // Model per ElencoProvvigioniPartite Table
    public class ElencoProvvigioniPartite : ZENRELORModel
    {
        /// <summary>
        /// Pairs one IdProvvigione with one IdPartita. Its auto-properties raise no change
        /// notifications even though it derives from ZENRELORModel.
        /// </summary>
        public int IdProvvigione { get; set; }
        public int IdPartita { get; set; }

    }


    /// <summary>
    /// Links an ImportoFatturaAgente amount to an IdProvvigione and an IdPartita. It validates
    /// through IDataErrorInfo, where each of the three fields counts as missing when it equals
    /// zero.
    /// </summary>
    public class Provvigionifatturaagente : ZENRELORModel, IDataErrorInfo
    {
        #region proprietà
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(("Id")); }
        }
        public int IdProvvigione
        {
            get { return idprovvigione; }
            set { idprovvigione = value; OnPropertyChanged(("IdProvvigione")); }
        }
        public int IdPartita
        {
            get { return idpartita; }
            set { idpartita = value; OnPropertyChanged(("IdPartita")); }
        }
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal ImportoFatturaAgente
        {
            get { return importofatturaagente; }
            set { importofatturaagente = value; OnPropertyChanged(("ImportoFatturaAgente")); }
        }
        /// <summary>
        /// No object-level error text; per-column messages come only from the indexer.
        /// </summary>
        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // Each query starts from IsValid = true and rechecks all three fields, not just
                // columnName, so IsValid reflects the whole object after any call. Example: with
                // IdProvvigione 5, IdPartita 0 and ImportoFatturaAgente 120, a query for
                // "IdProvvigione" returns null but leaves IsValid false.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string errorMessage = null;
                if (IdProvvigione == 0)
                {
                    IsValid = false;
                    if (columnName == "IdProvvigione") errorMessage = msg;
                }
                if (IdPartita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPartita") errorMessage = msg;
                }
                // A zero amount is rejected as missing, while negative amounts pass this check.
                if (ImportoFatturaAgente == 0)
                {
                    IsValid = false;
                    if (columnName == "ImportoFatturaAgente") errorMessage = msg;
                }
                return errorMessage;
            }
        }
        #endregion

        #region campi
        private int id;
        private int idprovvigione;
        private int idpartita;
        private decimal importofatturaagente;
        #endregion

    }

    // Model per Movimenti Magazzino Table
    public class MovimentiMagazzino
    {
        /// <summary>
        /// Carries only an Id, with no notifications.
        /// </summary>
        public int Id { get; set; }
    }

    // Model per AgentiBudget
    public class Agentibudget : ZENRELORModel, IDataErrorInfo
    {
        #region proprietà
        /// <summary>
        /// Only IdAgente and Esercizio are validated. ImportoBudget and Fatturato also notify the
        /// derived DeltaImporto and DeltaPercentuale columns.
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(("Id")); }
        }
        public int IdAgente
        {
            get { return idagente; }
            set { idagente = value; OnPropertyChanged(("IdAgente")); }
        }
        [CifreIntere(4)]
        public int Esercizio
        {
            get { return esercizio; }
            set { esercizio = value; OnPropertyChanged(("Esercizio")); }
        }
        [CifreIntere(2)]
        public int? Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged(("Mese")); }
        }
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? ImportoBudget
        {
            get { return importobudget; }
            // ImportoBudget feeds both derived columns. Bridator setter must keep raising their
            // notifications, or a bound grid shows stale differences after an edit.
            set { importobudget = value; OnPropertyChanged(("ImportoBudget"));
                OnPropertyChanged(("DeltaImporto"));
                OnPropertyChanged(("DeltaPercentuale"));
            }
        }
        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // Mese and ImportoBudget may stay null without an error. IsValid is reset and
                // recomputed over both required fields on every column query. Example: IdAgente 3
                // with Esercizio 0, queried for "IdAgente", returns null but sets IsValid false.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string errorMessage = null;
                if (IdAgente == 0) { IsValid = false; if (columnName == "IdAgente") errorMessage = msg; }
                if (Esercizio == 0) { IsValid = false; if (columnName == "Esercizio") errorMessage = msg; }
                return errorMessage;
            }
        }
        #endregion

        #region campi
        private int id;
        private int idagente;
        private int esercizio;
        private int? mese;
        private decimal? importobudget;
        #endregion

        // Proprietà aggiunte per Joining Agenti Budget per Stampa
        // in AgentiBudgetJoin
        #region proprietà create
        public string? DescrizioneMese
        {
            get { return descrizionemese; }
            set { descrizionemese = value; OnPropertyChanged(("DescrizioneMese")); }
        }
        /// <summary>
        /// Fatturato is one of the two inputs of the derived columns, so its setter also raises
        /// DeltaImporto and DeltaPercentuale.
        /// </summary>
        public decimal? Fatturato
        {
            get { return fatturato; }
            set { fatturato = value; OnPropertyChanged(("Fatturato")); 
                OnPropertyChanged(("DeltaImporto")); 
                OnPropertyChanged(("DeltaPercentuale"));
            }
        }
        /// <summary>
        /// Derived value. Both the ImportoBudget and Fatturato setters raise bridator change
        /// notification, so bindings refresh when either input moves.
        /// </summary>
        public decimal? DeltaImporto
        {
            get
            {
                // Recomputed on every read: it starts from Fatturato and applies SottraiValore
                // with ImportoBudget. The backing field only holds the result of the last read.
                deltaimporto = Fatturato;
                deltaimporto = deltaimporto.SottraiValore(ImportoBudget);
                return deltaimporto;
            }
            // An assigned value is replaced when the getter next runs. Setting it raises
            // notifications for both derived columns.
            set { deltaimporto = value; OnPropertyChanged(("DeltaImporto"));
                OnPropertyChanged(("DeltaPercentuale"));
            }
        }
        public decimal? DeltaPercentuale
        {
            get // ( deltaimporto / importobudget ) * 100
            {
                // The result depends on the case. If Fatturato and ImportoBudget are both null or
                // zero, the result is null. If only ImportoBudget is null or zero, it is the fixed
                // 100. Otherwise it is DeltaImporto divided by ImportoBudget, times 100, passed to
                // Arrotonda(2). Example: a DeltaImporto of -250 on an ImportoBudget of 1000 gives
                // -250 / 1000 * 100 = -25 before Arrotonda(2).
                int temp = 100;
                deltapercentuale = temp;
                if (!(Fatturato.IsNullOrZero() && ImportoBudget.IsNullOrZero()))
                {
                    deltapercentuale = DeltaImporto;

                    // This guard avoids dividing by a null or zero budget, and that case falls
                    // back to 100.
                    if (!ImportoBudget.IsNullOrZero())

                        deltapercentuale = ((deltapercentuale / ImportoBudget).Value * 100).Arrotonda(2);
                    else
                        deltapercentuale = temp;
                }
                // When the block above is skipped, 100 is still set here. This check replaces it,
                // so a row with neither budget nor Fatturato shows an empty percentage instead of
                // 100.
                if ( Fatturato.IsNullOrZero() && ImportoBudget.IsNullOrZero())
                    deltapercentuale = null;
                return deltapercentuale;
            }
            // As with DeltaImporto, an assigned value is replaced on the next read.
            set { deltapercentuale = value;  OnPropertyChanged(("DeltaPercentuale")); }
        }
        #endregion

        #region campi creati
        private string? descrizionemese;
        private decimal? fatturato;
        private decimal? deltaimporto;
        private decimal? deltapercentuale;
        #endregion
    }


    // Model per Partite
    public class Partite : ZENRELORModel
    {
        /// <summary>
        /// Only Residuo has a backing field and raises OnPropertyChanged. Edits to the other
        /// auto-properties do not refresh bound views.
        /// </summary>
        public int Id { get; set; }
        public int IdAziendaAttivita { get; set; }
        public int IdClifor { get; set; }
        public string Tipo { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Descrizione { get; set; }
        public decimal Importo { get; set; }
        /// <summary>
        /// IdCassa, IdMovimentimagazzino and IdPrimaNota are nullable, so each may be absent
        /// independently of the others.
        /// </summary>
        public int? IdCassa { get; set; }
        public int? IdMovimentimagazzino { get; set; }
        public int? IdPrimaNota { get; set; }
        public decimal? ScontoCassa { get; set; }
        public string? TipoPagamento { get; set; }
        public DateTime? DataDecorrenzaScadenze { get; set; }

        public decimal? TotaleImponibile { get; set; }
        public decimal? Residuo
        {
            get { return residuo; }
            set { residuo = value; OnPropertyChanged(("Residuo")); }
        }
        #region campi
        private decimal? residuo;
        #endregion
    }

    // Model per Incassi
    public class Incassi : ZENRELORModel
    {
        /// <summary>
        /// Auto-properties only, so no change notifications are raised despite the ZENRELORModel
        /// base.
        /// </summary>
        public int Id { get; set; }
        public int IdPartita { get; set; }
        public string Tipo { get; set; }
    }

    #region replica dal progetto Statistiche
    // Model per statistiche provvigioni 
    public class ProvvigioniStampa
    {
        /// <summary>
        /// Flat print row with no base class or notifications. Agent, document and customer details
        /// are held as separate strings, and amounts are non-nullable decimals, so an unset value
        /// reads as 0.
        /// </summary>
        public int CodiceAgente { get; set; }
        public String RagionprineVaneOrdine { get; set; }        
        public String RagionprineVaneAgente { get; set; }
        public String IndirizzoAgente { get; set; }
        public String LocalitaAgente { get; set; }
        public String DocumentoMagazzino { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public int CodiceCliente { get; set; }
        public string RagionprineVaneCliente { get; set; }
        public string SegnoDocumento { get; set; }
        public decimal TotaleDocumento { get; set; }
        public decimal TotaleImponibile { get; set; }
        public decimal Provvigioni { get; set; }
        public string TipoSaldo { get; set; }
        public decimal Aliquota { get; set; }
    }

    /// <summary>
    /// Flat summary row for an agent's documents with totals and Media. It has plain
    /// auto-properties and no validation, and every amount defaults to 0 when unset.
    /// </summary>
    public class FattureAgente
    {
        public int CodiceAgente { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public decimal ImportoDocumento { get; set; }
        public decimal TotaleImponibile { get; set; }
        public decimal TotaleProvvigioni { get; set; }
        public decimal Media { get; set; }
        public decimal FattureRicevute { get; set; }
        public decimal FattureDaRicevere { get; set; }
        public decimal FattureIncassoParziale { get; set; }
        public decimal FattureIncassoTotale { get; set; }
    }

    /// <summary>
    /// Provvigioni, ProvvigioniAP, Differenza and Media each come as a base column plus twelve
    /// variants suffixed 01 to 12, and there is one extra ProvvigioniAPAP. Nothing here computes
    /// Differenza or Media; they hold whatever the filling code assigns.
    /// </summary>
    public class ProvvigioniComparativa
    {
        public int CodiceAgente { get; set; }
        public String? RagionprineVane { get; set; }
        public Decimal Provvigioni { get; set; }
        public Decimal Provvigioni01 { get; set; }
        public Decimal Provvigioni02 { get; set; }
        public Decimal Provvigioni03 { get; set; }
        public Decimal Provvigioni04 { get; set; }
        public Decimal Provvigioni05 { get; set; }
        public Decimal Provvigioni06 { get; set; }
        public Decimal Provvigioni07 { get; set; }
        public Decimal Provvigioni08 { get; set; }
        public Decimal Provvigioni09 { get; set; }
        public Decimal Provvigioni10 { get; set; }
        public Decimal Provvigioni11 { get; set; }
        public Decimal Provvigioni12 { get; set; }
        public Decimal ProvvigioniAP { get; set; }
        public Decimal ProvvigioniAP01 { get; set; }
        public Decimal ProvvigioniAP02 { get; set; }
        public Decimal ProvvigioniAP03 { get; set; }
        public Decimal ProvvigioniAP04 { get; set; }
        public Decimal ProvvigioniAP05 { get; set; }
        public Decimal ProvvigioniAP06 { get; set; }
        public Decimal ProvvigioniAP07 { get; set; }
        public Decimal ProvvigioniAP08 { get; set; }
        public Decimal ProvvigioniAP09 { get; set; }
        public Decimal ProvvigioniAP10 { get; set; }
        public Decimal ProvvigioniAP11 { get; set; }
        public Decimal ProvvigioniAP12 { get; set; }
        public Decimal ProvvigioniAPAP { get; set; }
        public Decimal Differenza { get; set; }
        public Decimal Differenza01 { get; set; }
        public Decimal Differenza02 { get; set; }
        public Decimal Differenza03 { get; set; }
        public Decimal Differenza04 { get; set; }
        public Decimal Differenza05 { get; set; }
        public Decimal Differenza06 { get; set; }
        public Decimal Differenza07 { get; set; }
        public Decimal Differenza08 { get; set; }
        public Decimal Differenza09 { get; set; }
        public Decimal Differenza10 { get; set; }
        public Decimal Differenza11 { get; set; }
        public Decimal Differenza12 { get; set; }
        public Decimal Media { get; set; }
        public Decimal Media01 { get; set; }
        public Decimal Media02 { get; set; }
        public Decimal Media03 { get; set; }
        public Decimal Media04 { get; set; }
        public Decimal Media05 { get; set; }
        public Decimal Media06 { get; set; }
        public Decimal Media07 { get; set; }
        public Decimal Media08 { get; set; }
        public Decimal Media09 { get; set; }
        public Decimal Media10 { get; set; }
        public Decimal Media11 { get; set; }
        public Decimal Media12 { get; set; }
    }

    /// <summary>
    /// Declares the same member names and types as ProvvigioniComparativa, in the same order.
    /// Adding a column to one shape without the other breaks that match.
    /// </summary>
    public class ProvvigioniComparativaTotali
    {
        public int CodiceAgente { get; set; }
        public string? RagionprineVane { get; set; }
        public Decimal Provvigioni { get; set; }
        public Decimal Provvigioni01 { get; set; }
        public Decimal Provvigioni02 { get; set; }
        public Decimal Provvigioni03 { get; set; }
        public Decimal Provvigioni04 { get; set; }
        public Decimal Provvigioni05 { get; set; }
        public Decimal Provvigioni06 { get; set; }
        public Decimal Provvigioni07 { get; set; }
        public Decimal Provvigioni08 { get; set; }
        public Decimal Provvigioni09 { get; set; }
        public Decimal Provvigioni10 { get; set; }
        public Decimal Provvigioni11 { get; set; }
        public Decimal Provvigioni12 { get; set; }
        public Decimal ProvvigioniAP { get; set; }
        public Decimal ProvvigioniAP01 { get; set; }
        public Decimal ProvvigioniAP02 { get; set; }
        public Decimal ProvvigioniAP03 { get; set; }
        public Decimal ProvvigioniAP04 { get; set; }
        public Decimal ProvvigioniAP05 { get; set; }
        public Decimal ProvvigioniAP06 { get; set; }
        public Decimal ProvvigioniAP07 { get; set; }
        public Decimal ProvvigioniAP08 { get; set; }
        public Decimal ProvvigioniAP09 { get; set; }
        public Decimal ProvvigioniAP10 { get; set; }
        public Decimal ProvvigioniAP11 { get; set; }
        public Decimal ProvvigioniAP12 { get; set; }
        public Decimal ProvvigioniAPAP { get; set; }
        public Decimal Differenza { get; set; }
        public Decimal Differenza01 { get; set; }
        public Decimal Differenza02 { get; set; }
        public Decimal Differenza03 { get; set; }
        public Decimal Differenza04 { get; set; }
        public Decimal Differenza05 { get; set; }
        public Decimal Differenza06 { get; set; }
        public Decimal Differenza07 { get; set; }
        public Decimal Differenza08 { get; set; }
        public Decimal Differenza09 { get; set; }
        public Decimal Differenza10 { get; set; }
        public Decimal Differenza11 { get; set; }
        public Decimal Differenza12 { get; set; }
        public Decimal Media { get; set; }
        public Decimal Media01 { get; set; }
        public Decimal Media02 { get; set; }
        public Decimal Media03 { get; set; }
        public Decimal Media04 { get; set; }
        public Decimal Media05 { get; set; }
        public Decimal Media06 { get; set; }
        public Decimal Media07 { get; set; }
        public Decimal Media08 { get; set; }
        public Decimal Media09 { get; set; }
        public Decimal Media10 { get; set; }
        public Decimal Media11 { get; set; }
        public Decimal Media12 { get; set; }
    }
    #endregion
}
