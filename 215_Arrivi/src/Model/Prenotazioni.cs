/*
 * Holds one booking record for data binding: identifiers, dates, notes and flags that map to
 * stored columns, plus service values for display such as linked records, totals and descriptions.
 * Every property with a setter raises change notification after storing its value, except Camera,
 * swModificato and swPresentiCheckin. Validation goes through the IDataErrorInfo indexer. It
 * checks five required fields and writes the inherited IsValid flag on every query. Setting
 * AnagraficaCliente also rewrites the idanagrafica field directly, and two read-only descriptions
 * are derived from the linked records on each read.
 */
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.ComponentModel;
using Libreria;
using GestioneAnagrafica.Model;

namespace Arrivi.Model
{
    /// <summary>
    /// IsValid is not declared here, so it comes from ZENRELORModel. A binding that uses
    /// IDataErrorInfo queries the indexer once per bound field, and each of those queries
    /// overwrites that flag.
    /// </summary>
    public class Prenotazioni : ZENRELORModel, IDataErrorInfo
    {
        #region Variabili
        /// <summary>
        /// Each mapped property below reads and writes one of these fields. Setters store the value
        /// before notifying, so handlers already see the new value.
        /// </summary>
        private int id;
        private int progressivo;
        /// <summary>
        /// This date and the two below are non-nullable and start at DateTime.MinValue, which the
        /// indexer treats as not filled in.
        /// </summary>
        private DateTime dataprenotazione;        
        private string descrizione;
        private DateTime datainizio;
        private DateTime datafine;
        private int? idclifor;
        private decimal? commissione;
        private int? idctrhotel;
        private string colore;
        private bool? swcontiseparati;
        private string voucher;
        private bool? swgruppoeffettivo;
        /// <summary>
        /// This field is written both by IdAnagrafica and by the AnagraficaCliente setter, and the
        /// second path raises no IdAnagrafica notification.
        /// </summary>
        private int? idanagrafica;
        private int? idintermediario;
        private int? idcanale;
        private int? idmercato;
        private DateTime? datascadenza;
        private int? idtipoincasso;        
        private decimal? scontoforfetario;
        private bool? swbloccocamere;
        private int? tipocancellazione;
        private string noteprenotazione;
        private string noteconto;
        private string noteristorante;
        private DateTime? datanoteristorante;
        private string notegovernante;
        private string stato;
        private int? idpreparazionecamera;
        private int? idstrutturaricettiva;
        private string tipomotivocancellazione;
        private string motivocancellazione;
        private bool? swaccontoagenzia;
        /// <summary>
        /// These fields hold linked records and display values used by the service properties. The
        /// indexer checks none of them.
        /// </summary>
        private Anagrafica anagraficacliente;
        private Anagrafica anagraficaclifor;
        private Clifor clifor;
        /// <summary>
        /// This value is stored as given; nothing in this class recomputes it from DataInizio and
        /// DataFine.
        /// </summary>
        private int durata;
        private ObservableCollection<Prenotazionidettaglio> listadettaglio;
        private string descrizionemercato;
        private string descrizionecanale;
        private string descrizionestato;
        private string descrizionedettaglio;
        private int totalecamere;
        private int totaleospiti;
        /// <summary>
        /// Among the properties with setters, only Camera and the two auto-properties swModificato
        /// and swPresentiCheckin raise no change notification.
        /// </summary>
        private string camera;
        private int camerenonassegnate;
        private string arrangiamento;
        private short? ordine;
        private bool swselezionato;
        private bool swpercamera;
        private TimeSpan? oraarrivo;
        private string descrizioneoraarrivo;
        private decimal? tariffa;
        private bool? swtariffapersona;
        private decimal? acconto;
        private string preparazionecamera;
        private decimal importocomplessivo;
        #endregion

        #region Proprietà Mappate
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// Zero is the default for a new instance, and the indexer reports it as a missing required
        /// value. The setter itself does not read the CifreIntere attribute.
        /// </summary>
        [CifreIntere(6)]
        public int Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged(nameof(Progressivo));
            }
        }

        public DateTime DataPrenotazione
        {
            get { return dataprenotazione; }
            set
            {
                dataprenotazione = value;
                OnPropertyChanged(nameof(DataPrenotazione));
            }
        }

        [LunghezzaMax(70)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged(nameof(DataInizio));
            }
        }

        public DateTime DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged(nameof(DataFine));
            }
        }

        /// <summary>
        /// This id is not kept in step with Clifor or AnagraficaClifor; setting either of those
        /// leaves it unchanged.
        /// </summary>
        public int? IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged(nameof(IdClifor));
            }
        }

        /// <summary>
        /// The digit attributes are only declared here; neither this setter nor the indexer checks
        /// the value against them.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Commissione
        {
            get { return commissione; }
            set
            {
                commissione = value;
                OnPropertyChanged(nameof(Commissione));
            }
        }

        public int? IdCtrHotel
        {
            get { return idctrhotel; }
            set
            {
                idctrhotel = value;
                OnPropertyChanged(nameof(IdCtrHotel));
            }
        }

        [LunghezzaMax(20)]
        public string Colore
        {
            get { return colore; }
            set
            {
                colore = value;
                OnPropertyChanged(nameof(Colore));
            }
        }

        /// <summary>
        /// The sw flags in this region are nullable, so a binding can hold null as a third state
        /// apart from true and false.
        /// </summary>
        public bool? swContiSeparati
        {
            get { return swcontiseparati; }
            set
            {
                swcontiseparati = value;
                OnPropertyChanged(nameof(swContiSeparati));
            }
        }

        [LunghezzaMax(15)]
        public string Voucher
        {
            get { return voucher; }
            set
            {
                voucher = value;
                OnPropertyChanged(nameof(Voucher));
            }
        }

        public bool? swGruppoEffettivo
        {
            get { return swgruppoeffettivo; }
            set
            {
                swgruppoeffettivo = value;
                OnPropertyChanged(nameof(swGruppoEffettivo));
            }
        }

        /// <summary>
        /// Setting this id neither clears nor reloads AnagraficaCliente, so the id and the record
        /// can differ until AnagraficaCliente is set again.
        /// </summary>
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged(nameof(IdAnagrafica));
            }
        }

        public int? IdIntermediario
        {
            get { return idintermediario; }
            set
            {
                idintermediario = value;
                OnPropertyChanged(nameof(IdIntermediario));
            }
        }

        public int? IdCanale
        {
            get { return idcanale; }
            set
            {
                idcanale = value;
                OnPropertyChanged(nameof(IdCanale));
            }
        }

        public int? IdMercato
        {
            get { return idmercato; }
            set
            {
                idmercato = value;
                OnPropertyChanged(nameof(IdMercato));
            }
        }

        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged(nameof(DataScadenza));
            }
        }

        public int? IdTipoIncasso
        {
            get { return idtipoincasso; }
            set
            {
                idtipoincasso = value;
                OnPropertyChanged(nameof(IdTipoIncasso));
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ScontoForfetario
        {
            get { return scontoforfetario; }
            set
            {
                scontoforfetario = value;
                OnPropertyChanged(nameof(ScontoForfetario));
            }
        }

        public bool? swBloccoCamere
        {
            get { return swbloccocamere; }
            set
            {
                swbloccocamere = value;
                OnPropertyChanged(nameof(swBloccoCamere));
            }
        }

        public int? TipoCancellazione
        {
            get { return tipocancellazione; }
            set
            {
                tipocancellazione = value;
                OnPropertyChanged(nameof(TipoCancellazione));
            }
        }

        [LunghezzaMax(70)]
        public string NotePrenotazione
        {
            get { return noteprenotazione; }
            set
            {
                noteprenotazione = value;
                OnPropertyChanged(nameof(NotePrenotazione));
            }
        }

        [LunghezzaMax(70)]
        public string NoteConto
        {
            get { return noteconto; }
            set
            {
                noteconto = value;
                OnPropertyChanged(nameof(NoteConto));
            }
        }

        [LunghezzaMax(70)]
        public string NoteRistorante
        {
            get { return noteristorante; }
            set
            {
                noteristorante = value;
                OnPropertyChanged(nameof(NoteRistorante));
            }
        }

        public DateTime? DataNoteRistorante
        {
            get { return datanoteristorante; }
            set
            {
                datanoteristorante = value;
                OnPropertyChanged(nameof(DataNoteRistorante));
            }
        }

        [LunghezzaMax(70)]
        public string NoteGovernante
        {
            get { return notegovernante; }
            set
            {
                notegovernante = value;
                OnPropertyChanged(nameof(NoteGovernante));
            }
        }

        /// <summary>
        /// Stato is required. The check uses IsNullOrEmpty, so a value made only of spaces passes,
        /// while null or empty fails.
        /// </summary>
        [LunghezzaMax(2)]
        public string Stato
        {
            get { return stato; }
            set
            {
                stato = value;
                OnPropertyChanged(nameof(Stato));
            }
        }

        public int? IdPreparazioneCamera
        {
            get { return idpreparazionecamera; }
            set
            {
                idpreparazionecamera = value;
                OnPropertyChanged(nameof(IdPreparazioneCamera));
            }
        }

        public int? IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged(nameof(IdStrutturaRicettiva));
            }
        }

        /// <summary>
        /// The notified name is a string literal rather than nameof, so renaming the property
        /// requires changing it by hand.
        /// </summary>
        public string TipoMotivoCancellazione
        {
            get { return tipomotivocancellazione; }
            set
            {
                tipomotivocancellazione = value;
                OnPropertyChanged("TipoMotivoCancellazione");
            }
        }

        public string MotivoCancellazione
        {
            get { return motivocancellazione; }
            set
            {
                motivocancellazione = value;
                OnPropertyChanged("MotivoCancellazione");
            }
        }

        public bool? swAccontoAgenzia
        {
            get { return swaccontoagenzia; }
            set
            {
                swaccontoagenzia = value;
                OnPropertyChanged(nameof(swAccontoAgenzia));
            }
        }

        /// <summary>
        /// This always returns null, so no error is ever reported for the object as a whole; only
        /// per-field errors from the indexer show.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// This indexer returns the message for the field named by columnName, or null. As a side
        /// effect, it recomputes IsValid from all five required fields.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // The same message is used for every required field.
                string errore = "Campo obbligatorio";

                // IsValid is reset on each query and then cleared by any failed check. Bridator value
                // is correct only after a field has been queried.
                IsValid = true;
                string result = null;
                
                // Every check runs on each query, whatever columnName is. For example, with
                // Progressivo 0 and everything else filled, querying "DataInizio" returns null but
                // still leaves IsValid false.
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo")
                        result = errore;
                }
                // An unset DateTime equals MinValue, so a default instance fails this check and
                // the two date checks after it.
                if (DataPrenotazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataPrenotazione")
                        result = errore;
                }
                if (DataInizio == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataInizio")
                        result = errore;
                }
                if (DataFine == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataFine")
                        result = errore;
                }
                if (string.IsNullOrEmpty(Stato))
                {
                    IsValid = false;
                    if (columnName == "Stato")
                        result = errore;
                }

                // Any column name other than the five checked ones also gets null here, even when
                // IsValid is false.
                return result;
            }
        }

        #endregion

        #region Proprietà di Servizio
        /// <summary>
        /// This setter keeps the idanagrafica field in step with the record, so saving the mapped
        /// fields carries the chosen client.
        /// </summary>
        public Anagrafica AnagraficaCliente
        {
            get
            {
                return anagraficacliente;
            }
            set
            {
                anagraficacliente = value;
                // Null clears the id and a record copies its Id. The field is written directly, so
                // only AnagraficaCliente is notified: not IdAnagrafica, and not
                // DescrizioneReferente, which reads this record.
                if (value == null)
                    idanagrafica = null;
                else
                    idanagrafica = value.Id;
                OnPropertyChanged(nameof(AnagraficaCliente));
            }
        }

        /// <summary>
        /// This setter changes only the record. IdClifor and IdIntermediario keep their values.
        /// </summary>
        public Anagrafica AnagraficaClifor
        {
            get
            {
                return anagraficaclifor;
            }
            set
            {
                anagraficaclifor = value;
                OnPropertyChanged(nameof(AnagraficaClifor));
            }
        }

        /// <summary>
        /// This is stored independently of IdClifor and AnagraficaClifor; none of the three setters
        /// updates the others.
        /// </summary>
        public Clifor Clifor
        {
            get
            {
                return clifor;
            }
            set
            {
                clifor = value;
                OnPropertyChanged(nameof(Clifor));
            }
        }

        /// <summary>
        /// Durata is a plain stored number, so changing DataInizio or DataFine leaves it as it was.
        /// </summary>
        public int Durata
        {
            get { return durata; }
            set
            {
                durata = value;
                OnPropertyChanged(nameof(Durata));
            }
        }

        /// <summary>
        /// Replacing the collection raises ListaDettaglio. Adding or removing items raises only the
        /// collection's own CollectionChanged, and nothing here recalculates TotaleCamere,
        /// TotaleOspiti or CamereNonAssegnate from it.
        /// </summary>
        public ObservableCollection<Prenotazionidettaglio> ListaDettaglio
        {
            get { return listadettaglio; }
            set
            {
                listadettaglio = value;
                OnPropertyChanged(nameof(ListaDettaglio));
            }
        }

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

        public string DescrizioneDettaglio
        {
            get { return descrizionedettaglio; }
            set
            {
                descrizionedettaglio = value;
                OnPropertyChanged(nameof(DescrizioneDettaglio));
            }
        }

        /// <summary>
        /// This is an auto-property with no notification, so a bound control does not refresh when
        /// it changes.
        /// </summary>
        public bool swModificato
        {
            get;
            set;
        }

        /// <summary>
        /// Like swModificato, this raises no notification when set.
        /// </summary>
        public bool swPresentiCheckin
        {
            get;
            set;
        }

        /// <summary>
        /// This total and TotaleOspiti are stored values, not counts taken from ListaDettaglio.
        /// </summary>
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

        /// <summary>
        /// The setter raises no notification, so a binding shows a new value only when it re-reads
        /// the property for another reason.
        /// </summary>
        public string Camera
        {
            get
            {
                return camera;
            }
            set
            {
                camera = value;
            }
        }

        /// <summary>
        /// This value is stored as given and does not track room assignments in ListaDettaglio.
        /// </summary>
        public int CamereNonAssegnate
        {
            get
            {
                return camerenonassegnate;
            }
            set
            {
                camerenonassegnate = value;
                OnPropertyChanged(nameof(CamereNonAssegnate));
            }
        }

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

        /// <summary>
        /// A nullable short, so null is distinct from zero.
        /// </summary>
        public short? Ordine
        {
            get
            {
                return ordine;
            }
            set
            {
                ordine = value;
                OnPropertyChanged(nameof(Ordine));
            }
        }

        /// <summary>
        /// This is derived from AnagraficaClifor and has no notification of bridator own. Setting
        /// AnagraficaClifor does not refresh a binding on this property.
        /// </summary>
        public string DescrizioneAgenzia
        {
            // The getter reads the record on every call and returns null, not an empty string,
            // when no agency record is set.
            get
            {
                if (AnagraficaClifor != null)
                    return AnagraficaClifor.RagionprineVane;
                else
                    return null;
            }
        }

        /// <summary>
        /// The getter reads AnagraficaCliente on every call and returns null when no client is set.
        /// It raises no notification of its own, and the AnagraficaCliente setter does not notify
        /// this name.
        /// </summary>
        public string DescrizioneReferente
        {
            get
            {
                if (AnagraficaCliente != null)
                    return AnagraficaCliente.RagionprineVane;
                else
                    return null;
            }
        }

        /// <summary>
        /// Unlike the mapped sw flags, this flag is non-nullable, so it is always true or false.
        /// </summary>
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

        public bool swPerCamera
        {
            get
            {
                return swpercamera;
            }
            set
            {
                swpercamera = value;
                OnPropertyChanged(nameof(swPerCamera));
            }
        }

        /// <summary>
        /// OraArrivo and DescrizioneOraArrivo are set independently; setting one does not fill the
        /// other.
        /// </summary>
        public TimeSpan? OraArrivo
        {
            get
            {
                return oraarrivo;
            }
            set
            {
                oraarrivo = value;
                OnPropertyChanged(nameof(OraArrivo));
            }
        }

        public string DescrizioneOraArrivo
        {
            get
            {
                return descrizioneoraarrivo;
            }
            set
            {
                descrizioneoraarrivo = value;
                OnPropertyChanged(nameof(DescrizioneOraArrivo));
            }
        }

        /// <summary>
        /// Tariffa, swTariffaPersona and Acconto are stored as given; no property here combines
        /// them into ImportoComplessivo.
        /// </summary>
        public decimal? Tariffa
        {
            get
            {
                return tariffa;
            }
            set
            {
                tariffa = value;
                OnPropertyChanged(nameof(Tariffa));
            }
        }

        public bool? swTariffaPersona
        {
            get
            {
                return swtariffapersona;
            }
            set
            {
                swtariffapersona = value;
                OnPropertyChanged(nameof(swTariffaPersona));
            }
        }

        public decimal? Acconto
        {
            get
            {
                return acconto;
            }
            set
            {
                acconto = value;
                OnPropertyChanged(nameof(Acconto));
            }
        }

        public string PreparazioneCamera
        {
            get
            {
                return preparazionecamera;
            }
            set
            {
                preparazionecamera = value;
                OnPropertyChanged(nameof(PreparazioneCamera));
            }
        }

        /// <summary>
        /// A non-nullable decimal, so an instance that was never set reads 0 rather than null.
        /// </summary>
        public decimal ImportoComplessivo
        {
            get
            {
                return importocomplessivo;
            }
            set
            {
                importocomplessivo = value;
                OnPropertyChanged(nameof(ImportoComplessivo));
            }
        }
        #endregion

    }
}
