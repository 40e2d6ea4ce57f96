/*
 * Plain data models for guest records, price lists, board arrangements, payment types, bookings,
 * emailed guest lists and a charge analysis row. Every notifying setter stores its backing field
 * first and then calls the inherited OnPropertyChanged with its own property name, so bound views
 * refresh one property at a time. The booking class Prenotazioni adds the logic. Two pairs of
 * partial counts keep running totals up to date, an indexer reports required-field errors and sets
 * IsValid for the whole record, and assigning a customer object copies its Id into the booking.
 * AnalisiAddebiti is a bare record that raises no notifications.
 */
using System;
using Libreria;
using System.Windows;

namespace AnagraficaOspiti.Model
{

    /// <summary>
    /// Guest record extended with stay dates, room and a selection flag; every setter raises bridator
    /// change notification after storing the value.
    /// </summary>
    public class Anagrafica : GestioneAnagrafica.Model.Anagrafica
    {
        #region DataArrivo
        /// <summary>
        /// Nullable, so null is a legal value that is stored and notified like any date, and code
        /// reading DataArrivo must handle an unset arrival.
        /// </summary>
        private DateTime? dataarrivo;
        public DateTime? DataArrivo
        {
            get
            {
                return dataarrivo;
            }
            set
            {
                // The field is written before OnPropertyChanged fires, so a listener that reads
                // DataArrivo in its handler sees the new value. Every notifying setter in this
                // file keeps that order. There is no equality check, so assigning the current
                // value again still raises a notification.
                dataarrivo = value;
                OnPropertyChanged(nameof(DataArrivo));
            }
        }
        #endregion

        #region DataPartenza
        /// <summary>
        /// Nullable like the arrival date. Nothing in this class compares it with DataArrivo, so a
        /// departure before the arrival is stored as given.
        /// </summary>
        private DateTime? datapartenza;
        public DateTime? DataPartenza
        {
            get
            {
                return datapartenza;
            }
            set
            {
                datapartenza = value;
                OnPropertyChanged(nameof(DataPartenza));
            }
        }
        #endregion

        #region Camera
        /// <summary>
        /// Free text with no length limit attribute, unlike the limited strings in Prenotazioni.
        /// </summary>
        private string camera;
        public string Camera
        {
            get
            {
                return camera;
            }
            set
            {
                camera = value;
                OnPropertyChanged(nameof(Camera));
            }
        }
        #endregion

        #region Selezionato
        /// <summary>
        /// A plain bool that defaults to false, so a newly created guest starts unselected until
        /// something sets the flag.
        /// </summary>
        private bool selezionato;
        public bool Selezionato
        {
            get
            {
                return selezionato;
            }
            set
            {
                selezionato = value;
                OnPropertyChanged(nameof(Selezionato));
            }
        }
        #endregion
    }

    /// <summary>
    /// Price list entry with only an id and a description. Unlike Tipiincassi and Prenotazioni,
    /// neither property carries a length or digit attribute.
    /// </summary>
    public class Listini : ZENRELORModel
    {
        #region Id
        /// <summary>
        /// An int defaults to 0, so a new Listini object has Id 0 until it is assigned.
        /// </summary>
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        #endregion

        #region Descrizione
        private string descrizione;
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        #endregion
    }

    /// <summary>
    /// Board arrangement with a code and a description, built the same way as Listini with change
    /// notification on each property.
    /// </summary>
    public class Arrangiamenti : ZENRELORModel
    {
        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        #endregion

        #region Codice
        /// <summary>
        /// Codice has no length attribute, so any string, including null, is accepted and notified.
        /// </summary>
        private string codice;
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }
        #endregion

        #region Descrizione
        private string descrizione;
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        #endregion
    }

    /// <summary>
    /// Payment type; bridator description is limited to 40 characters.
    /// </summary>
    public class Tipiincassi : ZENRELORModel
    {
        #region Id
        /// <summary>
        /// Id of the payment type. It defaults to 0 until set, and nothing here checks for a
        /// non-zero value.
        /// </summary>
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        #endregion

        #region Descrizione
        private string descrizione;
        [LunghezzaMax(40)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        #endregion
    }

    /// <summary>
    /// Booking record. Most links to other records are nullable int ids, so each of them can stay
    /// null. The non-nullable dates and Progressivo default to DateTime.MinValue and 0, and the
    /// indexer below treats those defaults as missing input. Several display-only fields
    /// (descriptions, totals, counters) sit beside the stored ones.
    /// </summary>
    public class Prenotazioni : ZENRELORModel
    {

        #region Id
        private int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                // After its own notification, the setter also raises a notification under the name
                // ListaDettaglio. Anything bound to that name re-reads it whenever the booking id
                // changes, even though Id is the only value that changed.
                id = value;
                OnPropertyChanged(nameof(Id));
                OnPropertyChanged("ListaDettaglio");
            }
        }
        #endregion

        #region Progressivo
        private int progressivo;
        /// <summary>
        /// Zero is the "not entered" value here. The indexer flags Progressivo while it is 0, so a
        /// booking needs a non-zero number to validate.
        /// </summary>
        [CifreIntere(6)]
        public int Progressivo
        {
            get
            {
                return progressivo;
            }
            set
            {
                progressivo = value;
                OnPropertyChanged(nameof(Progressivo));
            }
        }
        #endregion

        #region DataPrenotazione
        /// <summary>
        /// Non-nullable, so an unset value is default(DateTime), which is DateTime.MinValue. The
        /// indexer compares against exactly that value to detect a missing booking date.
        /// </summary>
        private DateTime dataprenotazione;
        public DateTime DataPrenotazione
        {
            get
            {
                return dataprenotazione;
            }
            set
            {
                dataprenotazione = value;
                OnPropertyChanged(nameof(DataPrenotazione));
            }
        }
        #endregion

        #region Descrizione
        private string descrizione;
        [LunghezzaMax(70)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        #endregion

        #region DataInizio
        /// <summary>
        /// Same convention as DataPrenotazione: DateTime.MinValue means not entered and fails the
        /// indexer check.
        /// </summary>
        private DateTime datainizio;
        public DateTime DataInizio
        {
            get
            {
                return datainizio;
            }
            set
            {
                datainizio = value;
                OnPropertyChanged(nameof(DataInizio));
            }
        }
        #endregion

        #region DataFine
        /// <summary>
        /// Checked by the indexer only for being set. Any other DateTime, including one earlier
        /// than DataInizio, passes the rule in this class.
        /// </summary>
        private DateTime datafine;
        public DateTime DataFine
        {
            get
            {
                return datafine;
            }
            set
            {
                datafine = value;
                OnPropertyChanged(nameof(DataFine));
            }
        }
        #endregion

        #region IdClifor
        /// <summary>
        /// Holds the id independently of AnagraficaClifor. Assigning that object does not update
        /// this value, so the two must be kept aligned by the caller.
        /// </summary>
        private int? idclifor;
        public int? IdClifor
        {
            get
            {
                return idclifor;
            }
            set
            {
                idclifor = value;
                OnPropertyChanged(nameof(IdClifor));
            }
        }
        #endregion

        #region Commissione
        /// <summary>
        /// Nullable decimal: null means no commission. Zero is a distinct, set value.
        /// </summary>
        private decimal? commissione;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Commissione
        {
            get
            {
                return commissione;
            }
            set
            {
                commissione = value;
                OnPropertyChanged(nameof(Commissione));
            }
        }
        #endregion

        #region IdCtrHotel
        private int? idctrhotel;
        public int? IdCtrHotel
        {
            get
            {
                return idctrhotel;
            }
            set
            {
                idctrhotel = value;
                OnPropertyChanged(nameof(IdCtrHotel));
            }
        }
        #endregion

        #region Colore
        private string colore;
        [LunghezzaMax(20)]
        public string Colore
        {
            get
            {
                return colore;
            }
            set
            {
                colore = value;
                OnPropertyChanged(nameof(Colore));
            }
        }
        #endregion

        #region swContiSeparati
        /// <summary>
        /// A nullable bool has three states. Null is different from false, so bindings and checks
        /// must decide how to treat an unset flag.
        /// </summary>
        private bool? swcontiseparati;
        public bool? swContiSeparati
        {
            get
            {
                return swcontiseparati;
            }
            set
            {
                swcontiseparati = value;
                OnPropertyChanged(nameof(swContiSeparati));
            }
        }
        #endregion

        #region Voucher
        private string voucher;
        [LunghezzaMax(15)]
        public string Voucher
        {
            get
            {
                return voucher;
            }
            set
            {
                voucher = value;
                OnPropertyChanged(nameof(Voucher));
            }
        }
        #endregion

        #region swGruppoEffettivo
        private bool? swgruppoeffettivo;
        public bool? swGruppoEffettivo
        {
            get
            {
                return swgruppoeffettivo;
            }
            set
            {
                swgruppoeffettivo = value;
                OnPropertyChanged(nameof(swGruppoEffettivo));
            }
        }
        #endregion

        #region IdAnagrafica
        /// <summary>
        /// Also written by the AnagraficaCliente setter, which assigns the field directly. That
        /// path raises no IdAnagrafica notification, only an AnagraficaCliente one.
        /// </summary>
        private int? idanagrafica;
        public int? IdAnagrafica
        {
            get
            {
                return idanagrafica;
            }
            set
            {
                idanagrafica = value;
                OnPropertyChanged(nameof(IdAnagrafica));
            }
        }
        #endregion

        #region IdIntermediario
        private int? idintermediario;
        public int? IdIntermediario
        {
            get
            {
                return idintermediario;
            }
            set
            {
                idintermediario = value;
                OnPropertyChanged(nameof(IdIntermediario));
            }
        }
        #endregion

        #region IdCanale
        private int? idcanale;
        public int? IdCanale
        {
            get
            {
                return idcanale;
            }
            set
            {
                idcanale = value;
                OnPropertyChanged(nameof(IdCanale));
            }
        }
        #endregion

        #region IdMercato
        private int? idmercato;
        public int? IdMercato
        {
            get
            {
                return idmercato;
            }
            set
            {
                idmercato = value;
                OnPropertyChanged(nameof(IdMercato));
            }
        }
        #endregion

        #region DataScadenza
        /// <summary>
        /// Nullable and not part of the indexer rules, so a booking validates with no expiry date.
        /// </summary>
        private DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get
            {
                return datascadenza;
            }
            set
            {
                datascadenza = value;
                OnPropertyChanged(nameof(DataScadenza));
            }
        }
        #endregion

        #region IdTipoIncasso
        private int? idtipoincasso;
        public int? IdTipoIncasso
        {
            get
            {
                return idtipoincasso;
            }
            set
            {
                idtipoincasso = value;
                OnPropertyChanged(nameof(IdTipoIncasso));
            }
        }
        #endregion

        #region ScontoForfetario
        /// <summary>
        /// Nullable decimal: null means no flat discount was entered, while 0 is an explicit zero
        /// discount.
        /// </summary>
        private decimal? scontoforfetario;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ScontoForfetario
        {
            get
            {
                return scontoforfetario;
            }
            set
            {
                scontoforfetario = value;
                OnPropertyChanged(nameof(ScontoForfetario));
            }
        }
        #endregion

        #region swBloccoCamere
        /// <summary>
        /// Three-state flag like swContiSeparati. Null is kept apart from false.
        /// </summary>
        private bool? swbloccocamere;
        public bool? swBloccoCamere
        {
            get
            {
                return swbloccocamere;
            }
            set
            {
                swbloccocamere = value;
                OnPropertyChanged(nameof(swBloccoCamere));
            }
        }
        #endregion

        #region TipoCancellazione
        private int? tipocancellazione;
        public int? TipoCancellazione
        {
            get
            {
                return tipocancellazione;
            }
            set
            {
                tipocancellazione = value;
                OnPropertyChanged(nameof(TipoCancellazione));
            }
        }
        #endregion

        #region NotePrenotazione
        private string noteprenotazione;
        [LunghezzaMax(70)]
        public string NotePrenotazione
        {
            get
            {
                return noteprenotazione;
            }
            set
            {
                noteprenotazione = value;
                OnPropertyChanged(nameof(NotePrenotazione));
            }
        }
        #endregion

        #region NoteConto
        private string noteconto;
        [LunghezzaMax(70)]
        public string NoteConto
        {
            get
            {
                return noteconto;
            }
            set
            {
                noteconto = value;
                OnPropertyChanged(nameof(NoteConto));
            }
        }
        #endregion

        #region NoteRistorante
        private string noteristorante;
        [LunghezzaMax(70)]
        public string NoteRistorante
        {
            get
            {
                return noteristorante;
            }
            set
            {
                noteristorante = value;
                OnPropertyChanged(nameof(NoteRistorante));
            }
        }
        #endregion

        #region DataNoteRistorante
        private DateTime? datanoteristorante;
        public DateTime? DataNoteRistorante
        {
            get
            {
                return datanoteristorante;
            }
            set
            {
                datanoteristorante = value;
                OnPropertyChanged(nameof(DataNoteRistorante));
            }
        }
        #endregion

        #region NoteGovernante
        private string notegovernante;
        [LunghezzaMax(70)]
        public string NoteGovernante
        {
            get
            {
                return notegovernante;
            }
            set
            {
                notegovernante = value;
                OnPropertyChanged(nameof(NoteGovernante));
            }
        }
        #endregion

        #region Stato
        /// <summary>
        /// Required by the indexer through string.IsNullOrEmpty. Null or "" fails, but a value of
        /// only spaces, such as " ", counts as present.
        /// </summary>
        private string stato;
        [LunghezzaMax(2)]
        public string Stato
        {
            get
            {
                return stato;
            }
            set
            {
                stato = value;
                OnPropertyChanged(nameof(Stato));
            }
        }
        #endregion

        #region IdPreparazioneCamera
        private int? idpreparazionecamera;
        public int? IdPreparazioneCamera
        {
            get
            {
                return idpreparazionecamera;
            }
            set
            {
                idpreparazionecamera = value;
                OnPropertyChanged(nameof(IdPreparazioneCamera));
            }
        }
        #endregion

        #region IdStrutturaRicettiva
        private int? idstrutturaricettiva;
        public int? IdStrutturaRicettiva
        {
            get
            {
                return idstrutturaricettiva;
            }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged(nameof(IdStrutturaRicettiva));
            }
        }
        #endregion

        #region swTassaSoggiornoPerConto
        private bool? swtassasoggiornoperconto;
        public bool? swTassaSoggiornoPerConto
        {
            get
            {
                return swtassasoggiornoperconto;
            }
            set
            {
                swtassasoggiornoperconto = value;
                OnPropertyChanged(nameof(swTassaSoggiornoPerConto));
            }
        }
        #endregion

        #region PackageNumber
        private string packagenumber;
        [LunghezzaMax(15)]
        public string PackageNumber
        {
            get
            {
                return packagenumber;
            }
            set
            {
                packagenumber = value;
                OnPropertyChanged(nameof(PackageNumber));
            }
        }
        #endregion


        /// <summary>
        /// Always returns null, so no record-level error text is ever reported. Errors come only
        /// per column from the indexer below.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        

        /// <summary>
        /// Called with a property name, it evaluates all five required-field rules every time,
        /// whatever column is asked for. It returns the message only when the failing rule belongs
        /// to that column. For example, with Progressivo 0 and Stato "A", asking for Stato returns
        /// null, yet IsValid ends false because Progressivo still fails.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true before the checks; any single failing rule below sets
                // it back to false, so the last indexer call decides bridator value.
                IsValid = true;
                // One message is shared by all five rules, so the returned text does not say which
                // kind of problem it is, only that the asked column is empty.
                string errore = "Campo obbligatorio";
                // Null is the "no error" answer for a column and is returned when the requested
                // column passes its rule or has no rule.
                string result = null;
                // A zero number fails. Any other value, negative ones included, passes this rule.
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Progressivo))
                        result = errore;
                }
                

                // The check runs even when another column was requested, so IsValid covers the
                // booking date on every call.
                if (DataPrenotazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataPrenotazione))
                        result = errore;
                }
                

                if (DataInizio == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataInizio))
                        result = errore;
                }
                

                // The same MinValue test as for the other dates. A DataFine set to any real date
                // clears this rule.
                if (DataFine == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataFine))
                        result = errore;
                }
                

                // The last rule. Because results are assigned rather than combined, only the
                // requested column's rule can set result, and the others only affect IsValid.
                if (string.IsNullOrEmpty(Stato))
                {
                    IsValid = false;
                    if (columnName == nameof(Stato))
                        result = errore;
                }

                // Null when the asked column is valid or unknown. An unknown name, such as
                // "Voucher", always gets null, since only five columns have rules.
                return result;
            }
        }


        /// <summary>
        /// Backing field for the linked customer guest object. The booking keeps the object and its
        /// id side by side.
        /// </summary>
        private GestioneAnagrafica.Model.Anagrafica anagraficacliente;
        public GestioneAnagrafica.Model.Anagrafica AnagraficaCliente
        {
            get { return anagraficacliente; }
            set 
            { 
                // Setting null also clears the stored id. Any other guest copies its Id into the
                // field. For example, assigning a guest whose Id is 15 leaves IdAnagrafica reading
                // 15 without an IdAnagrafica notification. Setting IdAnagrafica directly does not
                // change this object, so the pair can disagree.
                anagraficacliente = value; 
                if(value == null)
                    idanagrafica = null;
                else
                    idanagrafica=value.Id;
                OnPropertyChanged(nameof(AnagraficaCliente)); 
            }
        }

        /// <summary>
        /// Unlike AnagraficaCliente, this setter leaves IdClifor alone, so the object and the id
        /// are updated separately.
        /// </summary>
        private GestioneAnagrafica.Model.Anagrafica anagraficaclifor;
        public GestioneAnagrafica.Model.Anagrafica AnagraficaClifor
        {
            get { return anagraficaclifor; }
            set
            {
                anagraficaclifor = value;
                OnPropertyChanged(nameof(AnagraficaClifor));
            }
        }

        #region Durata
        /// <summary>
        /// A stored value, not computed from DataInizio and DataFine in this class, so whoever
        /// fills the booking must set it to match the dates.
        /// </summary>
        private int durata;
        public int Durata
        {
            get
            {
                return durata;
            }
            set
            {
                durata = value;
                OnPropertyChanged(nameof(Durata));
            }
        }
        #endregion

        #region DescrizioneMercato
        /// <summary>
        /// Display text held beside IdMercato. Changing the id does not refresh this text here.
        /// </summary>
        private string descrizionemercato;
        public string DescrizioneMercato
        {
            get
            {
                return descrizionemercato;
            }
            set
            {
                descrizionemercato = value;
                OnPropertyChanged(nameof(DescrizioneMercato));
            }
        }
        #endregion

        #region DescrizioneCanale
        /// <summary>
        /// Display text held beside IdCanale and, like DescrizioneMercato, set separately from the
        /// id.
        /// </summary>
        private string descrizionecanale;
        public string DescrizioneCanale
        {
            get
            {
                return descrizionecanale;
            }
            set
            {
                descrizionecanale = value;
                OnPropertyChanged(nameof(DescrizioneCanale));
            }
        }
        #endregion

        #region DescrizioneStato
        /// <summary>
        /// Display text for the Stato code, not derived from Stato in this class.
        /// </summary>
        private string descrizionestato;
        public string DescrizioneStato
        {
            get
            {
                return descrizionestato;
            }
            set
            {
                descrizionestato = value;
                OnPropertyChanged(nameof(DescrizioneStato));
            }
        }
        #endregion

        #region swModificato
        /// <summary>
        /// An auto-property with no OnPropertyChanged call, so changes are not pushed to bindings.
        /// It defaults to false.
        /// </summary>
        public bool swModificato { get; set; }
        #endregion

        #region swPresentiCheckin
        /// <summary>
        /// Also an auto-property without notification, defaulting to false. A view bound to it
        /// reads it only when it re-reads the whole item.
        /// </summary>
        public bool swPresentiCheckin { get; set; }
        #endregion

        #region RagionprineVaneClifor
        private string ragionprinevaneclifor;
        public string RagionprineVaneClifor
        {
            get
            {
                return ragionprinevaneclifor;
            }
            set
            {
                ragionprinevaneclifor = value;
                OnPropertyChanged(nameof(RagionprineVaneClifor));
            }
        }
        #endregion

        #region RagionprineVaneCliente
        private string ragionprinevanecliente;
        public string RagionprineVaneCliente
        {
            get
            {
                return ragionprinevanecliente;
            }
            set
            {
                ragionprinevanecliente = value;
                OnPropertyChanged(nameof(RagionprineVaneCliente));
            }
        }
        #endregion

        #region Ripristinabile
        /// <summary>
        /// Uses the WPF Visibility type. Its default, value 0, is Visibility.Visible, so the item
        /// starts visible, and later changes raise no notification.
        /// </summary>
        public Visibility Ripristinabile { get; set; }
        #endregion

        #region Arrangiamento
        private string arrangiamento;
        public string Arrangiamento
        {
            get
            {
                return arrangiamento;
            }
            set
            {
                arrangiamento = value;
                OnPropertyChanged(nameof(Arrangiamento));
            }
        }
        #endregion

        #region Prezzo
        /// <summary>
        /// Non-nullable decimal, so an unset price reads 0 rather than null.
        /// </summary>
        private decimal prezzo;
        public decimal Prezzo
        {
            get
            {
                return prezzo;
            }
            set
            {
                prezzo = value;
                OnPropertyChanged(nameof(Prezzo));
            }
        }
        #endregion

        #region TotaleOspitiT
        /// <summary>
        /// One of the two parts of TotaleOspiti. Setting it also recomputes the total.
        /// </summary>
        private int? totaleospitit;
        public int? TotaleOspitiT
        {
            get
            {
                return totaleospitit;
            }
            set
            {
                totaleospitit = value;
                OnPropertyChanged(nameof(TotaleOspitiT));
                // The total is recomputed after this part's own notification. Null parts count as
                // zero, so T = 3 and C = null gives 3, and T = 3 and C = 2 gives 5.
                TotaleOspiti = (TotaleOspitiT ?? 0) + (TotaleOspitiC ?? 0);
            }
        }
        #endregion

        #region TotaleOspitiC
        private int? totaleospitic;
        public int? TotaleOspitiC
        {
            get
            {
                return totaleospitic;
            }
            set
            {
                totaleospitic = value;
                OnPropertyChanged(nameof(TotaleOspitiC));
                // The same recompute as in TotaleOspitiT, so whichever part changes last, the
                // total always reflects both current values.
                TotaleOspiti = (TotaleOspitiT ?? 0) + (TotaleOspitiC ?? 0);
            }
        }
        #endregion

        #region TotaleOspiti
        /// <summary>
        /// Settable directly, but any later change to TotaleOspitiT or TotaleOspitiC overwrites it
        /// with their sum.
        /// </summary>
        private int totaleospiti;
        public int TotaleOspiti
        {
            get
            {
                return totaleospiti;
            }
            set
            {
                totaleospiti = value;
                OnPropertyChanged(nameof(TotaleOspiti));
            }
        }
        #endregion

        #region TotaleCamereT
        private int? totalecameret;
        public int? TotaleCamereT
        {
            get
            {
                return totalecameret;
            }
            set
            {
                totalecameret = value;
                OnPropertyChanged(nameof(TotaleCamereT));
                // Null room counts as zero. For example, T = 4 and C = 1 give TotaleCamere 5, and
                // clearing C to null then gives 4.
                TotaleCamere = (TotaleCamereT ?? 0) + (TotaleCamereC ?? 0);
            }
        }
        #endregion

        #region TotaleCamereC
        private int? totalecamerec;
        public int? TotaleCamereC
        {
            get
            {
                return totalecamerec;
            }
            set
            {
                totalecamerec = value;
                OnPropertyChanged(nameof(TotaleCamereC));
                // Mirrors the TotaleCamereT setter, so the room total is rebuilt whichever part is
                // assigned.
                TotaleCamere = (TotaleCamereT ?? 0) + (TotaleCamereC ?? 0);
            }
        }
        #endregion

        #region TotaleCamere
        /// <summary>
        /// Overwritten by the sum whenever either room part is set. A direct assignment lasts only
        /// until the next change to a part.
        /// </summary>
        private int totalecamere;
        public int TotaleCamere
        {
            get
            {
                return totalecamere;
            }
            set
            {
                totalecamere = value;
                OnPropertyChanged(nameof(TotaleCamere));
            }
        }
        #endregion

        #region CamereAssegnate
        /// <summary>
        /// Independent of TotaleCamere. Nothing here keeps the assigned count at or below the
        /// total.
        /// </summary>
        private int camereassegnate;
        public int CamereAssegnate
        {
            get
            {
                return camereassegnate;
            }
            set
            {
                camereassegnate = value;
                OnPropertyChanged(nameof(CamereAssegnate));
            }
        }
        #endregion

        #region OspitiAssegnati
        /// <summary>
        /// Independent of TotaleOspiti in the same way. The two counts are not compared in this
        /// class.
        /// </summary>
        private int ospitiassegnati;
        public int OspitiAssegnati
        {
            get
            {
                return ospitiassegnati;
            }
            set
            {
                ospitiassegnati = value;
                OnPropertyChanged(nameof(OspitiAssegnati));
            }
        }
        #endregion


        
        #region Camera
        /// <summary>
        /// Room label for the booking as free text, separate from the Camera property of the guest
        /// classes.
        /// </summary>
        private string camera;
        public string Camera
        {
            get
            {
                return camera;
            }
            set
            {
                camera = value;
                OnPropertyChanged(nameof(Camera));
            }
        }
        #endregion

    }

    /// <summary>
    /// A second guest variant derived from the same base as Anagrafica. It adds residence, birth
    /// date, room type and its own selection flag. The shared-looking properties are declared again
    /// here, so an Anagrafica and an AnagraficaEmail do not share these fields.
    /// </summary>
    public class AnagraficaEmail : GestioneAnagrafica.Model.Anagrafica
    {
        #region DataArrivo
        private DateTime? dataarrivo;

        /// <summary>
        /// Data di arrivo della prenotazione
        /// </summary>
        public DateTime? DataArrivo
        {
            get
            {
                return dataarrivo;
            }
            set
            {
                dataarrivo = value;
                OnPropertyChanged(nameof(DataArrivo));
            }
        }
        #endregion

        #region DataPartenza
        private DateTime? datapartenza;

        /// <summary>
        /// data di partenza della prenotazione
        /// </summary>
        public DateTime? DataPartenza
        {
            get
            {
                return datapartenza;
            }
            set
            {
                datapartenza = value;
                OnPropertyChanged(nameof(DataPartenza));
            }
        }
        #endregion

        #region LuogoResidenza
        private string luogoresidenza;

        /// <summary>
        /// Luogo di residenza dell'ospite
        /// </summary>
        public string LuogoResidenza
        {
            get
            {
                return luogoresidenza;
            }
            set
            {
                luogoresidenza = value;
                OnPropertyChanged(nameof(LuogoResidenza));
            }
        }
        #endregion

        #region ProvinciaResidenza
        private string provinciaresidenza;

        /// <summary>
        /// Provincia del luogo di residenza dell'ospite
        /// </summary>
        public string ProvinciaResidenza
        {
            get
            {
                return provinciaresidenza;
            }
            set
            {
                provinciaresidenza = value;
                OnPropertyChanged(nameof(ProvinciaResidenza));
            }
        }
        #endregion

        #region StatoResidenza
        private string statoresidenza;

        /// <summary>
        /// Stato di residenza dell'ospite
        /// </summary>
        public string StatoResidenza
        {
            get
            {
                return statoresidenza;
            }
            set
            {
                statoresidenza = value;
                OnPropertyChanged(nameof(StatoResidenza));
            }
        }
        #endregion

        #region swSelezionato
        /// <summary>
        /// The selection flag for this variant. It is named swSelezionato rather than Selezionato,
        /// so code handling both guest types must use the matching name.
        /// </summary>
        private bool swselezionato;
        public bool swSelezionato
        {
            get
            {
                return swselezionato;
            }
            set
            {
                swselezionato = value;
                OnPropertyChanged(nameof(swSelezionato));
            }
        }
        #endregion

        #region DataNascita
        /// <summary>
        /// Nullable: null means the birth date is unknown and is stored and notified like any date.
        /// </summary>
        private DateTime? datanascita;
        public DateTime? DataNascita
        {
            get
            {
                return datanascita;
            }
            set
            {
                datanascita = value;
                OnPropertyChanged(nameof(DataNascita));
            }
        }
        #endregion

        #region Camera
        private string camera;
        public string Camera
        {
            get
            {
                return camera;
            }
            set
            {
                camera = value;
                OnPropertyChanged(nameof(Camera));
            }
        }
        #endregion

        #region Tipologia
        /// <summary>
        /// Free-text room type with no length attribute, held next to Camera.
        /// </summary>
        private string tipologia;
        public string Tipologia
        {
            get
            {
                return tipologia;
            }
            set
            {
                tipologia = value;
                OnPropertyChanged(nameof(Tipologia));
            }
        }
        #endregion


    }




    /// <summary>
    /// One row of a charge analysis. It has no base class and no OnPropertyChanged calls, so
    /// changes after a view has read a row are not pushed to it. The ints and the decimal default
    /// to 0 and Reparto to null.
    /// </summary>
    public class AnalisiAddebiti
    {
        public int Anno { get; set; }

        public int Giorni { get; set; }

        /// <summary>
        /// The numeric key of the department, kept next to its Reparto name. Nothing here checks
        /// that the two agree.
        /// </summary>
        public int IdReparto { get; set; }

        public string Reparto { get; set; }

        /// <summary>
        /// A decimal keeps base-10 amounts exact, so 0.10 + 0.20 sums to exactly 0.30 when rows are
        /// totalled.
        /// </summary>
        public decimal Importo { get; set; }


    }


}
