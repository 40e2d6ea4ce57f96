/*
 * Model classes for a hotel till and invoicing: electronic-invoice data with its referenced
 * documents, receipt lines, receipt payments, per-code VAT totals, deposits, VAT code definitions
 * and guest charges. Every setter stores its field and then raises OnPropertyChanged with the
 * property name, so views bound to these objects refresh. The classes that implement
 * IDataErrorInfo recompute the inherited IsValid flag from all their required fields on each
 * indexer read. They return "Campo obbligatorio" only for the column asked about. A few values are
 * derived rather than stored: a payment's colour from its sign, a charge's Totale from Quantita
 * and Valore, and a receipt line's display text.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Media;

namespace LibreriaHotel.Model
{
    /// <summary>
    /// This record holds the electronic invoice details for one document. Bridator referenced documents
    /// are linked back to it through IdDatiFE. Validation here never fails.
    /// </summary>
    public class Datife : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string riferimentoamministrativo;
        private decimal? importobollo;
        private bool? swart73;
        private int? riferimentosal;
        private DateTime? datafatturaprincipale;
        private string numerofatturaprincipale;
        /// <summary>
        /// No initializer is given, so ListaDocumenti stays null until a collection is assigned
        /// through its setter.
        /// </summary>
        private ObservableCollection<Datifedocumenti> listadocumenti;

        public int Id 
        { 
            get { return id; } 
            // Like every setter in these classes, this one raises the notification even when the
            // new value equals the old one, so reassigning the same value still refreshes
            // bindings.
            set { 
                id = value; 
                OnPropertyChanged("Id");
            } 
        }

        [LunghezzaMax(20)]
        public string RiferimentoAmministrativo
        { 
            get { return riferimentoamministrativo; } 
            set { 
                riferimentoamministrativo = value; 
                OnPropertyChanged("RiferimentoAmministrativo");
            } 
        }

        [CifreIntere(2), CifreDecimali(2)]
        public decimal? ImportoBollo
        { 
            get { return importobollo; } 
            set { 
                importobollo = value; 
                OnPropertyChanged("ImportoBollo");
            } 
        }


        /// <summary>
        /// The name passed to OnPropertyChanged must match the property exactly, lower-case prefix
        /// included, or bindings to swArt73 will not refresh.
        /// </summary>
        public bool? swArt73 
        { 
            get { return swart73; } 
            set { 
                swart73 = value; 
                OnPropertyChanged("swArt73");
            } 
        }

        [CifreIntere(3)]
        public int? RiferimentoSal 
        { 
            get { return riferimentosal; } 
            set { 
                riferimentosal = value; 
                OnPropertyChanged("RiferimentoSal");
            } 
        }


        /// <summary>
        /// DataFatturaPrincipale and NumeroFatturaPrincipale are both optional and are not checked
        /// against each other, so one can be set without the other.
        /// </summary>
        public DateTime? DataFatturaPrincipale 
        { 
            get { return datafatturaprincipale; } 
            set { 
                datafatturaprincipale = value; 
                OnPropertyChanged("DataFatturaPrincipale");
            } 
        }

        [LunghezzaMax(20)]
        public string NumeroFatturaPrincipale 
        { 
            get { return numerofatturaprincipale; } 
            set { 
                numerofatturaprincipale = value; 
                OnPropertyChanged("NumeroFatturaPrincipale");
            } 
        }


        /// <summary>
        /// Error returns null, so no object-level message is ever shown; any per-field result comes
        /// only from the indexer below.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Reading any column through this indexer sets IsValid to true as a side effect, so a
        /// bound view always leaves this record marked valid after it asks for errors.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msg = "Campo obbligatorio";
                string resol = null;
                return resol;
            }
        }    

        /// <summary>
        /// This setter notifies only when the whole collection is replaced; adding or removing
        /// Datifedocumenti items is reported by the ObservableCollection's own CollectionChanged
        /// event.
        /// </summary>
        public ObservableCollection<Datifedocumenti> ListaDocumenti
        {
            get { return listadocumenti; }
            set {
                listadocumenti = value;
                OnPropertyChanged("ListaDocumenti");
            }
        }


        }

    /// <summary>
    /// One document referenced by a Datife record, with its identifying codes; the indexer accepts
    /// it only when IdDatiFE is nonzero and Sezione and NumeroDocumento are non-empty.
    /// </summary>
    public class Datifedocumenti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int iddatife;
        private string sezione;
        private string numerodocumento;
        private DateTime? datadocumento;
        private string codicecommessaconvenzione;
        private string codicecup;
        private string codicecig;

        public int Id 
        { 
            get { return id; } 
            set { 
                id = value; 
                OnPropertyChanged("Id");
            } 
        }

        public int IdDatiFE 
        { 
            get { return iddatife; } 
            set { 
                iddatife = value; 
                OnPropertyChanged("IdDatiFE");
            } 
        }

        /// <summary>
        /// Sezione carries LunghezzaMax(2), the shortest length limit in this class.
        /// </summary>
        [LunghezzaMax(2)]
        public string Sezione 
        { 
            get { return sezione; } 
            set { 
                sezione = value; 
                OnPropertyChanged("Sezione");
            } 
        }

        [LunghezzaMax(20)]
        public string NumeroDocumento 
        { 
            get { return numerodocumento; } 
            set { 
                numerodocumento = value; 
                OnPropertyChanged("NumeroDocumento");
            } 
        }

        public DateTime? DataDocumento 
        { 
            get { return datadocumento; } 
            set { 
                datadocumento = value; 
                OnPropertyChanged("DataDocumento");
            } 
        }

        [LunghezzaMax(100)]
        public string CodiceCommessaConvenzione
        { 
            get { return codicecommessaconvenzione; } 
            set { 
                codicecommessaconvenzione = value; 
                OnPropertyChanged("CodiceCommessaConvenzione");
            } 
        }

        /// <summary>
        /// CodiceCUP and CodiceCIG share LunghezzaMax(15) and, like CodiceCommessaConvenzione and
        /// DataDocumento, are never checked by the indexer.
        /// </summary>
        [LunghezzaMax(15)]
        public string CodiceCUP
        { 
            get { return codicecup; } 
            set { 
                codicecup = value; 
                OnPropertyChanged("CodiceCUP");
            } 
        }

        [LunghezzaMax(15)]
        public string CodiceCIG
        { 
            get { return codicecig; } 
            set { 
                codicecig = value; 
                OnPropertyChanged("CodiceCIG");
            } 
        }
        

        //IDataErrorInfo
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Every check runs whatever columnName is, so IsValid reflects the whole record while the
        /// returned message concerns only the column asked for. Example: with IdDatiFE 5, Sezione
        /// empty and NumeroDocumento "12", asking for "NumeroDocumento" returns null yet leaves
        /// IsValid false because of Sezione.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid starts true here and each failed check below can only set it to false,
                // never back to true, so one missing field is enough to make it false.
                IsValid = true;

                string msg = "Campo obbligatorio";
                string resol = null;
                // IdDatiFE is a non-nullable int, so 0 is what marks it as not yet linked to bridator
                // parent record.
                if (IdDatiFE == 0)
                {
                    IsValid = false;
                    if (columnName == "IdDatiFE") resol = msg;
                }
                // IsNullOrEmpty treats a whitespace-only string such as " " as present, so such a
                // value passes this check.
                if (string.IsNullOrEmpty(Sezione))
                {
                    IsValid = false;
                    if (columnName == "Sezione") resol = msg;
                }
                if (string.IsNullOrEmpty(NumeroDocumento))
                {
                    IsValid = false;
                    if (columnName == "NumeroDocumento") resol = msg;
                }
                return resol;
            }
        }

    }

    /// <summary>
    /// One line of a till receipt, tied to its receipt by IdCassa, the only field the indexer
    /// requires. Service and department appear both as ids (IdServizi, IdReparto) and as objects
    /// (Servizio, Reparto); the setters store each independently and do not keep the two in step.
    /// </summary>
    public class Cassadettaglio : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idcassa;
        private string tipo;
        private string descrizione;
        private int? idservizi;
        private int? idreparto;
        private int? idcassaacconto;
        /// <summary>
        /// Quantita, ValoreUnitario and Valore are each stored as given; this class does not
        /// compute Valore from the other two, unlike Addebiti, which derives its Totale.
        /// </summary>
        private decimal? quantita;
        private decimal? valoreunitario;
        private decimal? valore;
        private string codiceiva;
        private short? numeroospiti;
        private short? ordine;
        private int? idcassadifferita;
        private decimal? importoomaggio;
        private DateTime? dataerogazione;

        public int Id 
        { 
            get { return id; } 
            set { 
                id = value; 
                OnPropertyChanged("Id");
            } 
        }

        public int IdCassa 
        { 
            get { return idcassa; } 
            set { 
                idcassa = value; 
                OnPropertyChanged("IdCassa");
            } 
        }

        [LunghezzaMax(1)]
        public string Tipo 
        { 
            get { return tipo; } 
            set { 
                tipo = value; 
                OnPropertyChanged("Tipo");
            } 
        }

        [LunghezzaMax(50)]
        public string Descrizione 
        { 
            get { return descrizione; } 
            set { 
                descrizione = value; 
                OnPropertyChanged("Descrizione");
            } 
        }

        public int? IdServizi 
        { 
            get { return idservizi; } 
            set { 
                idservizi = value; 
                OnPropertyChanged("IdServizi");
            } 
        }

        public int? IdReparto 
        { 
            get { return idreparto; } 
            set { 
                idreparto = value; 
                OnPropertyChanged("IdReparto");
            } 
        }

        public int? IdCassaAcconto 
        { 
            get { return idcassaacconto; } 
            set { 
                idcassaacconto = value; 
                OnPropertyChanged("IdCassaAcconto");
            } 
        }

        [CifreIntere(4), CifreDecimali(2)]
        public decimal? Quantita 
        { 
            get { return quantita; } 
            set { 
                quantita = value; 
                OnPropertyChanged("Quantita");
            } 
        }

        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ValoreUnitario 
        { 
            get { return valoreunitario; } 
            set { 
                valoreunitario = value; 
                OnPropertyChanged("ValoreUnitario");
            } 
        }

        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Valore 
        { 
            get { return valore; } 
            set { 
                valore = value; 
                OnPropertyChanged("Valore");
            } 
        }

        [LunghezzaMax(10)]
        public string CodiceIva 
        { 
            get { return codiceiva; } 
            set { 
                codiceiva = value; 
                OnPropertyChanged("CodiceIva");
            } 
        }

        public short? NumeroOspiti 
        { 
            get { return numeroospiti; } 
            set { 
                numeroospiti = value; 
                OnPropertyChanged("NumeroOspiti");
            } 
        }

        public short? Ordine 
        { 
            get { return ordine; } 
            set { 
                ordine = value; 
                OnPropertyChanged("Ordine");
            } 
        }

        public int? IdCassaDifferita 
        { 
            get { return idcassadifferita; } 
            set { 
                idcassadifferita = value; 
                OnPropertyChanged("IdCassaDifferita");
            } 
        }

        public decimal? ImportoOmaggio 
        { 
            get { return importoomaggio; } 
            set { 
                importoomaggio = value; 
                OnPropertyChanged("ImportoOmaggio");
            } 
        }



        //IDataErrorInfo
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Only IdCassa is checked: a zero IdCassa makes IsValid false whichever column is read,
        /// but the message is returned only when columnName is "IdCassa".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msg = "Campo obbligatorio";
                string resol = null;
                if (IdCassa == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCassa") resol = msg;
                }
                return resol;
            }
        }

        /// <summary>
        /// DataErogazione is nullable here and not validated, unlike the required, non-nullable
        /// DataErogazione of Addebiti.
        /// </summary>
        public DateTime? DataErogazione 
        { 
            get { return dataerogazione; } 
            set { 
                dataerogazione = value; 
                OnPropertyChanged("DataErogazione");
            } 
        }



        private Servizi servizio;
        public Servizi Servizio
        {
            get { return servizio; }
            set { servizio = value;
                OnPropertyChanged("Servizio"); }
        }
        private Reparti reparto;
        public Reparti Reparto
        {
            get { return reparto; }
            set {  reparto = value;
                OnPropertyChanged("Reparto");}
        }
        private string descrizionevisuale;
        /// <summary>
        /// Prefers the line's own Descrizione and falls back to the linked Servizio's Descrizione
        /// only when that is null or empty. Example: Descrizione "" with a Servizio whose
        /// Descrizione is "X" yields "X". No setter raises a notification for DescrizioneVisuale,
        /// so changing Descrizione or Servizio does not by itself refresh a binding to it.
        /// </summary>
        public string DescrizioneVisuale
        {
            get {
                // The servizio null test sits in the same OR, so the Servizio.Descrizione read
                // below is reached only with a non-null service; with an empty Descrizione and no
                // service, the empty or null Descrizione is returned as is.
                if (!string.IsNullOrEmpty(Descrizione) || servizio is null) return descrizione;
                return Servizio.Descrizione;
                }
        }

        private decimal? valoremodificato;
        public decimal? ValoreModificato 
        { 
            get { return valoremodificato; } 
            set { 
                valoremodificato = value; 
                OnPropertyChanged("ValoreModificato");
            } 
        }


        /// <summary>
        /// These auto-properties raise no change notification, so assigning them does not update
        /// views bound to them.
        /// </summary>
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public decimal Sconto { get; set; }
        public string Voucher { get; set; }
        public int IdAddebitoEvento { get; set; }
        public int IdPrenotazioniAddebiti { get; set; }
        public int NumeroLinea { get; set; }
    }

    /// <summary>
    /// This is a payment on a till receipt. A nonzero Valore is required, and bridator sign drives the
    /// display colour.
    /// </summary>
    public class Cassaincassi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idcassa;
        private int idtipoincasso;
        private decimal valore;
        private Brush coloreimporto;
        private Tipiincassi tipoincasso;

        public int Id 
        { 
            get { return id; } 
            set { 
                id = value; 
                OnPropertyChanged("Id");
            } 
        }

        public int IdCassa 
        { 
            get { return idcassa; } 
            set { 
                idcassa = value; 
                OnPropertyChanged("IdCassa");
            } 
        }

        public int IdTipoIncasso 
        { 
            get { return idtipoincasso; } 
            set { 
                idtipoincasso = value; 
                OnPropertyChanged("IdTipoIncasso");
            } 
        }

        [CifreIntere(6), CifreDecimali(2)]
        public decimal Valore 
        { 
            get { return valore; } 
            set { 
                valore = value; 
                OnPropertyChanged("Valore");
                // ColoreImporto has no backing state of bridator own, so it must be notified here
                // whenever Valore changes. Without this line the colour stays stale after the sign
                // flips.
                OnPropertyChanged("ColoreImporto");
            } 
        }
        /// <summary>
        /// Derived on every read from the sign of Valore: strictly negative amounts are red, zero
        /// and positive amounts black. Example: Valore -25.00 gives Brushes.Red, 0 gives
        /// Brushes.Black.
        /// </summary>
        public Brush ColoreImporto 
        { 
            get 
            {
                if (Valore < 0) return Brushes.Red;
                return Brushes.Black;
            } 
            set { // set dummy per consentire il binding mono direzionale
                coloreimporto = value;
                OnPropertyChanged("ColoreImporto"); }
        }


        //IDataErrorInfo
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// IdCassa and IdTipoIncasso must be nonzero and Valore must differ from zero; negative
        /// amounts pass, so a negative payment is valid and is shown in red.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msg = "Campo obbligatorio";
                string resol = null;
                if (IdCassa == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCassa") resol = msg;
                }
                if (IdTipoIncasso == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTipoIncasso") resol = msg;
                }
                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore") resol = msg;
                }
                return resol;
            }
        }

        /// <summary>
        /// The TipoIncasso object and IdTipoIncasso are set independently; assigning one does not
        /// update the other.
        /// </summary>
        public Tipiincassi TipoIncasso
        {
            get { return tipoincasso; }
            set {
                tipoincasso = value;
                OnPropertyChanged("TipoIncasso");
            }
        }


    }

    /// <summary>
    /// Per-VAT-code totals of a till receipt, tied to the receipt by IdCassa and to the code by
    /// CodiceIva. Validation requires IdCassa nonzero, CodiceIva non-empty and Imponibile nonzero;
    /// Imposta and swOmaggio are never checked.
    /// </summary>
    public class Cassaiva : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idcassa;
        private string codiceiva;
        private decimal imponibile;
        private decimal? imposta;
        private bool? swomaggio;
        private Codiciiva codiva;

        public int Id 
        { 
            get { return id; } 
            set { 
                id = value; 
                OnPropertyChanged("Id");
            } 
        }

        public int IdCassa 
        { 
            get { return idcassa; } 
            set { 
                idcassa = value; 
                OnPropertyChanged("IdCassa");
            } 
        }

        [LunghezzaMax(10)]
        public string CodiceIva
        { 
            get { return codiceiva; } 
            set { 
                codiceiva = value; 
                OnPropertyChanged("CodiceIva");
            } 
        }

        [CifreIntere(6), CifreDecimali(2)]
        public decimal Imponibile
        { 
            get { return imponibile; } 
            set { 
                imponibile = value; 
                OnPropertyChanged("Imponibile");
            } 
        }

        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imposta
        { 
            get { return imposta; } 
            set { 
                imposta = value; 
                OnPropertyChanged("Imposta");
            } 
        }

        public bool? swOmaggio
        { 
            get { return swomaggio; } 
            set { 
                swomaggio = value; 
                OnPropertyChanged("swOmaggio");
            } 
        }


        //IDataErrorInfo
        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msg = "Campo obbligatorio";
                string resol = null;
                if (IdCassa == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCassa") resol = msg;
                }
                if (string.IsNullOrEmpty(CodiceIva))
                {
                    IsValid = false;
                    if (columnName == "CodiceIva") resol = msg;
                }
                // Imponibile is a non-nullable decimal, so zero is read as missing; a negative
                // taxable amount passes this check.
                if (Imponibile == 0)
                {
                    IsValid = false;
                    if (columnName == "Imponibile") resol = msg;
                }
                return resol;
            }
        }

        /// <summary>
        /// Codiva holds the full Codiciiva definition alongside the CodiceIva string; neither
        /// setter updates the other, so they can disagree if only one is assigned.
        /// </summary>
        public Codiciiva Codiva
        {
            get { return codiva; }
            set {
                codiva = value;
                OnPropertyChanged("Codiva");
            }
        }
        /// <summary>
        /// AliquotaIva and NaturaIva are auto-properties without change notification, so bindings
        /// do not refresh when they are assigned.
        /// </summary>
        public decimal AliquotaIva { get; set; }
        public string NaturaIva { get; set; }
    }

    /// <summary>
    /// A deposit entry with its originating Cassa, amount, reference and usage figures. It does not
    /// implement IDataErrorInfo, so none of its fields is validated in this class.
    /// </summary>
    public class Cassaacconti : ZENRELORModel
    {
        private int id;
        private Cassa cassaacconto;
        private decimal importo;
        private string riferimento;
        private int? idprenotazionicomponenti;
        private decimal utilizzato;
        private decimal residuo;
        private decimal utilizzo;
        private decimal utilizzoprecedente;
        private int? progressivoprenotazione;

        public int Id 
        { 
            get { return id; } 
            set { 
                id = value; 
                OnPropertyChanged("Id");
            } 
        }

        /// <summary>
        /// CassaAcconto holds a whole Cassa object rather than an id, unlike the IdCassa fields of
        /// the other receipt classes.
        /// </summary>
        public Cassa CassaAcconto 
        { 
            get { return cassaacconto; } 
            set { 
                cassaacconto = value; 
                OnPropertyChanged("CassaAcconto");
            } 
        }

        public decimal Importo 
        { 
            get { return importo; } 
            set { 
                importo = value; 
                OnPropertyChanged("Importo");
            } 
        }

        public string Riferimento 
        { 
            get { return riferimento; } 
            set { 
                riferimento = value; 
                OnPropertyChanged("Riferimento");
            } 
        }

        public int? IdPrenotazioniComponenti 
        { 
            get { return idprenotazionicomponenti; } 
            set { 
                idprenotazionicomponenti = value; 
                OnPropertyChanged("IdPrenotazioniComponenti");
            } 
        }

        /// <summary>
        /// Utilizzato, Residuo, Utilizzo and UtilizzoPrecedente are separate stored decimals; this
        /// class computes none of them from Importo or from each other, so whoever sets them
        /// decides how they relate.
        /// </summary>
        public decimal Utilizzato 
        { 
            get { return utilizzato; } 
            set { 
                utilizzato = value; 
                OnPropertyChanged("Utilizzato");
            } 
        }

        public decimal Residuo 
        { 
            get { return residuo; } 
            set { 
                residuo = value; 
                OnPropertyChanged("Residuo");
            } 
        }

        public decimal Utilizzo 
        { 
            get { return utilizzo; } 
            set { 
                utilizzo = value; 
                OnPropertyChanged("Utilizzo");
            } 
        }

        public decimal UtilizzoPrecedente 
        { 
            get { return utilizzoprecedente; } 
            set { 
                utilizzoprecedente = value; 
                OnPropertyChanged("UtilizzoPrecedente");
            } 
        }
        public int? ProgressivoPrenotazione 
        { 
            get { return progressivoprenotazione; } 
            set { 
                progressivoprenotazione = value; 
                OnPropertyChanged("ProgressivoPrenotazione");
            } 
        }
    }

    /// <summary>
    /// This VAT code definition has no validation. Bridator lengths and digit counts are declared
    /// through attributes only.
    /// </summary>
    public class Codiciiva : ZENRELORModel
    {
        private string codice;
        private string descrizione;
        private decimal? aliquota;
        private string articoloesenzione;
        private decimal? ivaindetraibile;
        private decimal? costoindetraibile;
        private int? numerocontropartita;
        /// <summary>
        /// Ventilazione, CalcoloProRata and AutofatturaReverseCharge are plain bool and default to
        /// false, while the other flags here are bool? and start as null.
        /// </summary>
        private bool ventilazione;
        private bool calcoloprorata;
        private bool autofatturareversecharge;
        private byte? tipooperazione;
        private bool? tipointrastat;
        private byte? plafondacquisti;
        private byte? plafondvendite;
        private byte? comunicazionedatiivavendite;
        private byte? comunicazionedatiivaacquisti;
        private byte? rimborsocreditotrimestrale;
        private string agenziaviaggi;
        private string beniusati;
        private byte? percentualebeniusati;
        private decimal? agricolturacompensazione;
        private bool? agricolturaivateorica;
        private bool? precaricato;

        [LunghezzaMax(10)]
        public string Codice 
        { 
            get { return codice; } 
            set { 
                codice = value; 
                OnPropertyChanged("Codice");
            } 
        }

        [LunghezzaMax(50)]
        public string Descrizione 
        { 
            get { return descrizione; } 
            set { 
                descrizione = value; 
                OnPropertyChanged("Descrizione");
            } 
        }

        /// <summary>
        /// Aliquota is nullable, so a code with no rate set stays distinct from one whose rate is
        /// 0.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? Aliquota 
        { 
            get { return aliquota; } 
            set { 
                aliquota = value; 
                OnPropertyChanged("Aliquota");
            } 
        }

        [LunghezzaMax(25)]
        public string ArticoloEsenzione 
        { 
            get { return articoloesenzione; } 
            set { 
                articoloesenzione = value; 
                OnPropertyChanged("ArticoloEsenzione");
            } 
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? IvaIndetraibile 
        { 
            get { return ivaindetraibile; } 
            set { 
                ivaindetraibile = value; 
                OnPropertyChanged("IvaIndetraibile");
            } 
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? CostoIndetraibile 
        { 
            get { return costoindetraibile; } 
            set { 
                costoindetraibile = value; 
                OnPropertyChanged("CostoIndetraibile");
            } 
        }

        [CifreIntere(2)]
        public int? NumeroContropartita 
        { 
            get { return numerocontropartita; } 
            set { 
                numerocontropartita = value; 
                OnPropertyChanged("NumeroContropartita");
            } 
        }

        public bool Ventilazione 
        { 
            get { return ventilazione; } 
            set { 
                ventilazione = value; 
                OnPropertyChanged("Ventilazione");
            } 
        }

        public bool CalcoloProRata 
        { 
            get { return calcoloprorata; } 
            set { 
                calcoloprorata = value; 
                OnPropertyChanged("CalcoloProRata");
            } 
        }

        public bool AutofatturaReverseCharge 
        { 
            get { return autofatturareversecharge; } 
            set { 
                autofatturareversecharge = value; 
                OnPropertyChanged("AutofatturaReverseCharge");
            } 
        }

        /// <summary>
        /// TipoOperazione carries CifreIntere(1); the other byte? fields carry no digit attribute
        /// except PercentualeBeniUsati.
        /// </summary>
        [CifreIntere(1)]
        public byte? TipoOperazione 
        { 
            get { return tipooperazione; } 
            set { 
                tipooperazione = value; 
                OnPropertyChanged("TipoOperazione");
            } 
        }

        public bool? TipoIntrastat 
        { 
            get { return tipointrastat; } 
            set { 
                tipointrastat = value; 
                OnPropertyChanged("TipoIntrastat");
            } 
        }

        public byte? PlafondAcquisti 
        { 
            get { return plafondacquisti; } 
            set { 
                plafondacquisti = value; 
                OnPropertyChanged("PlafondAcquisti");
            } 
        }

        public byte? PlafondVendite 
        { 
            get { return plafondvendite; } 
            set { 
                plafondvendite = value; 
                OnPropertyChanged("PlafondVendite");
            } 
        }

        public byte? ComunicazioneDatiIvaVendite 
        { 
            get { return comunicazionedatiivavendite; } 
            set { 
                comunicazionedatiivavendite = value; 
                OnPropertyChanged("ComunicazioneDatiIvaVendite");
            } 
        }

        public byte? ComunicazioneDatiIvaAcquisti 
        { 
            get { return comunicazionedatiivaacquisti; } 
            set { 
                comunicazionedatiivaacquisti = value; 
                OnPropertyChanged("ComunicazioneDatiIvaAcquisti");
            } 
        }

        public byte? RimborsoCreditoTrimestrale 
        { 
            get { return rimborsocreditotrimestrale; } 
            set { 
                rimborsocreditotrimestrale = value; 
                OnPropertyChanged("RimborsoCreditoTrimestrale");
            } 
        }

        [LunghezzaMax(1)]
        public string AgenziaViaggi 
        { 
            get { return agenziaviaggi; } 
            set { 
                agenziaviaggi = value; 
                OnPropertyChanged("AgenziaViaggi");
            } 
        }

        [LunghezzaMax(1)]
        public string BeniUsati 
        { 
            get { return beniusati; } 
            set { 
                beniusati = value; 
                OnPropertyChanged("BeniUsati");
            } 
        }

        [CifreIntere(2)]
        public byte? PercentualeBeniUsati 
        { 
            get { return percentualebeniusati; } 
            set { 
                percentualebeniusati = value; 
                OnPropertyChanged("PercentualeBeniUsati");
            } 
        }

        [CifreIntere(2), CifreDecimali(2)]
        public decimal? AgricolturaCompensazione 
        { 
            get { return agricolturacompensazione; } 
            set { 
                agricolturacompensazione = value; 
                OnPropertyChanged("AgricolturaCompensazione");
            } 
        }

        public bool? AgricolturaIvaTeorica 
        { 
            get { return agricolturaivateorica; } 
            set { 
                agricolturaivateorica = value; 
                OnPropertyChanged("AgricolturaIvaTeorica");
            } 
        }

        public bool? Precaricato 
        { 
            get { return precaricato; } 
            set { 
                precaricato = value; 
                OnPropertyChanged("Precaricato");
            } 
        }



    }

    /// <summary>
    /// A charge posted to a booking component, with service, department, quantity, unit value and
    /// discount. Setting Quantita or Valore recomputes Totale, and the indexer requires eight
    /// fields to be set or nonzero.
    /// </summary>
    public class Addebiti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idprenotazionicomponenti;
        private int? idprenotazioniaddebiti;
        private int idservizi;
        private int idreparto;
        private DateTime? dataaddebito;
        private DateTime dataerogazione;
        private DateTime? dataoraregistrazione;
        private string utente;
        private string buono;
        private decimal quantita;
        private decimal valore;
        private decimal sconto;
        private string identificativomonetica;
        private string addebito;
        private bool selezione;

        public int Id 
        { 
            get { return id; } 
            set { 
                id = value; 
                OnPropertyChanged("Id");
            } 
        }

        public int IdPrenotazioniComponenti 
        { 
            get { return idprenotazionicomponenti; } 
            set { 
                idprenotazionicomponenti = value; 
                OnPropertyChanged("IdPrenotazioniComponenti");
            } 
        }

        /// <summary>
        /// IdPrenotazioniAddebiti is nullable and not checked by the indexer, unlike the required
        /// IdPrenotazioniComponenti.
        /// </summary>
        public int? IdPrenotazioniAddebiti 
        { 
            get { return idprenotazioniaddebiti; } 
            set { 
                idprenotazioniaddebiti = value; 
                OnPropertyChanged("IdPrenotazioniAddebiti");
            } 
        }

        public int IdServizi 
        { 
            get { return idservizi; } 
            set { 
                idservizi = value; 
                OnPropertyChanged("IdServizi");
            } 
        }

        public int IdReparto 
        { 
            get { return idreparto; } 
            set { 
                idreparto = value; 
                OnPropertyChanged("IdReparto");
            } 
        }

        /// <summary>
        /// DataAddebito and DataOraRegistrazione are nullable and unchecked, whereas DataErogazione
        /// is a plain DateTime that the indexer requires.
        /// </summary>
        public DateTime? DataAddebito 
        { 
            get { return dataaddebito; } 
            set { 
                dataaddebito = value; 
                OnPropertyChanged("DataAddebito");
            } 
        }

        public DateTime DataErogazione
        { 
            get { return dataerogazione; } 
            set { 
                dataerogazione = value; 
                OnPropertyChanged("DataErogazione");
            } 
        }

        public DateTime? DataOraRegistrazione
        { 
            get { return dataoraregistrazione; } 
            set { 
                dataoraregistrazione = value; 
                OnPropertyChanged("DataOraRegistrazione");
            } 
        }

        [LunghezzaMax(20)]
        public string Utente 
        { 
            get { return utente; } 
            set { 
                utente = value; 
                OnPropertyChanged("Utente");
            } 
        }

        [LunghezzaMax(10)]
        public string Buono 
        { 
            get { return buono; } 
            set { 
                buono = value; 
                OnPropertyChanged("Buono");
            } 
        }

        [CifreIntere(4), CifreDecimali(2)]
        public decimal Quantita 
        { 
            get { return quantita; } 
            set { 
                quantita = value; 
                OnPropertyChanged("Quantita");
                // Totale is recomputed after the Quantita notification, so listeners see Quantita
                // change first and Totale second. On a new object, setting Quantita 2 before
                // Valore briefly gives Totale 2 × 0 = 0 until Valore arrives.
                CalcolaTotale();
            } 
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal Valore 
        { 
            get { return valore; } 
            set { 
                valore = value; 
                OnPropertyChanged("Valore");
                // Same recomputation as in Quantita; together the two setters keep Totale equal to
                // Quantita × Valore whenever either changes through its setter.
                CalcolaTotale();
            } 
        }

        /// <summary>
        /// Sconto does not call CalcolaTotale, so changing the discount leaves Totale untouched.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal Sconto 
        { 
            get { return sconto; } 
            set { 
                sconto = value; 
                OnPropertyChanged("Sconto");
            } 
        }

        [LunghezzaMax(20)]
        public string IdentificativoMonetica 
        { 
            get { return identificativomonetica; } 
            set { 
                identificativomonetica = value; 
                OnPropertyChanged("IdentificativoMonetica");
            } 
        }



        public string Addebito
        {
            get { return addebito; }
            set
            {
                addebito = value;
                OnPropertyChanged("Addebito");
            }
        }

        public bool Selezione 
        { 
            get { return selezione; } 
            set { 
                selezione = value; 
                OnPropertyChanged("Selezione");
            } 
        }

        //IDataErrorInfo
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Runs all eight checks on every read, so IsValid covers the whole charge while only the
        /// message for columnName is returned. Example: a charge with everything set except Sconto
        /// 0 returns null for "Valore" yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string msg = "Campo obbligatorio";
                string resol = null;
                if (IdPrenotazioniComponenti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniComponenti") resol = msg;
                }
                if (IdServizi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizi") resol = msg;
                }
                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto") resol = msg;
                }
                // DataErogazione is not nullable, so bridator default, DateTime.MinValue, is the only
                // way to tell that it was never set.
                if (DataErogazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataErogazione") resol = msg;
                }
                if (string.IsNullOrEmpty(Utente))
                {
                    IsValid = false;
                    if (columnName == "Utente") resol = msg;
                }
                // Zero Quantita counts as missing; negative quantities pass this check.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita") resol = msg;
                }
                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore") resol = msg;
                }
                // Sconto is checked like Quantita and Valore, so a zero discount makes the charge
                // invalid.
                if (Sconto == 0)
                {
                    IsValid = false;
                    if (columnName == "Sconto") resol = msg;
                }
                return resol;
            }
        }

        private Servizi servizio;
        public Servizi Servizio
        {
            get { return servizio; }
            set {servizio = value; 
                OnPropertyChanged("Servizio");}
        }
        private Reparti reparto;
        public Reparti Reparto
        {
            get { return reparto; }
            set {reparto = value; 
                OnPropertyChanged("Reparto");}
        }
        private decimal totale;
        /// <summary>
        /// Totale has a public setter, but a value assigned directly is overwritten the next time
        /// Quantita or Valore is set.
        /// </summary>
        public decimal Totale
        {
            get { return totale; }
            set { totale = value;
                OnPropertyChanged("Totale"); }
        }

        /// <summary>
        /// Goes through the Totale setter, so "Totale" is notified; Sconto is not applied. Example:
        /// Quantita 2 and Valore 15.50 give Totale 31.00.
        /// </summary>
        private void CalcolaTotale()
        {
            Totale = Quantita * Valore;
        }

        private string camera;
        /// <summary>
        /// Camera is a plain string with no attribute and is not checked by the indexer.
        /// </summary>
        public string Camera
        {
            get { return camera; }
            set {camera = value;
                OnPropertyChanged("Camera");}
        }
    }
}
