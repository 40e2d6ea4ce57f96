/*
 * Defines the bindable booking model as a tree. A Prenotazioni header holds a ListaDettaglio of
 * Prenotazionidettaglio stay lines, and each stay line holds type, room, resource and charge
 * collections. Each Prenotazionirisorse then holds a ListaComponenti. Every class derives from
 * ZENRELORModel and implements IDataErrorInfo, and most setters store into a private field and
 * then raise change notification for that property name. Validation runs inside the column indexer
 * each time a binding asks about a column, and as a side effect it rewrites the inherited IsValid
 * flag for the whole object. Ids such as IdPrenotazione and IdPrenotazioniDettaglio link children
 * to parents, but nothing here keeps those ids in step with the collections that hold the objects.
 */
using GestioneAnagrafica.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using SchedeNotifica.Model;
using Libreria;

namespace SchedeNotifica.Model
{
    /// <summary>
    /// Booking header. Only Progressivo, DataPrenotazione, DataInizio, DataFine and Stato are
    /// checked by the indexer; every other property may stay at its default and the object still
    /// counts as valid.
    /// </summary>
    public class Prenotazioni : Libreria.ZENRELORModel, IDataErrorInfo
    {
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        /// <summary>
        /// Zero counts as missing in validation, so a new header is invalid until a nonzero number
        /// is stored here; a negative number passes.
        /// </summary>
        [Libreria.CifreIntere(6)]
        public int Progressivo
        {
            get { return progressivo; }
            set { progressivo = value; OnPropertyChanged(nameof(Progressivo)); }
        }

        /// <summary>
        /// DateTime is not nullable, so an unset date is its default, DateTime.MinValue, which the
        /// indexer treats as missing; the same holds for DataInizio and DataFine.
        /// </summary>
        public DateTime DataPrenotazione
        {
            get { return dataprenotazione; }
            set { dataprenotazione = value; OnPropertyChanged(nameof(DataPrenotazione)); }
        }

        [Libreria.LunghezzaMax(70)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged(nameof(DataInizio)); }
        }

        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged(nameof(DataFine)); }
        }

        /// <summary>
        /// Stored independently of the Clifor and AnagraficaClifor objects further down; setting
        /// either of those objects does not change this id.
        /// </summary>
        public int? IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; OnPropertyChanged(nameof(IdClifor)); }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Commissione
        {
            get { return commissione; }
            set { commissione = value; OnPropertyChanged(nameof(Commissione)); }
        }

        public int? IdCtrHotel
        {
            get { return idctrhotel; }
            set { idctrhotel = value; OnPropertyChanged(nameof(IdCtrHotel)); }
        }

        [Libreria.LunghezzaMax(20)]
        public string Colore
        {
            get { return colore; }
            set { colore = value; OnPropertyChanged(nameof(Colore)); }
        }

        public bool? swContiSeparati
        {
            get { return swcontiseparati; }
            set { swcontiseparati = value; OnPropertyChanged(nameof(swContiSeparati)); }
        }

        [Libreria.LunghezzaMax(15)]
        public string Voucher
        {
            get { return voucher; }
            set { voucher = value; OnPropertyChanged(nameof(Voucher)); }
        }

        public bool? swGruppoEffettivo
        {
            get { return swgruppoeffettivo; }
            set { swgruppoeffettivo = value; OnPropertyChanged(nameof(swGruppoEffettivo)); }
        }

        /// <summary>
        /// Also written by the AnagraficaCliente setter through the backing field, which bypasses
        /// this setter, so that path raises no IdAnagrafica notification.
        /// </summary>
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged(nameof(IdAnagrafica)); }
        }

        public int? IdIntermediario
        {
            get { return idintermediario; }
            set { idintermediario = value; OnPropertyChanged(nameof(IdIntermediario)); }
        }

        public int? IdCanale
        {
            get { return idcanale; }
            set { idcanale = value; OnPropertyChanged(nameof(IdCanale)); }
        }

        public int? IdMercato
        {
            get { return idmercato; }
            set { idmercato = value; OnPropertyChanged(nameof(IdMercato)); }
        }

        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; OnPropertyChanged(nameof(DataScadenza)); }
        }

        public int? IdTipoIncasso
        {
            get { return idtipoincasso; }
            set { idtipoincasso = value; OnPropertyChanged(nameof(IdTipoIncasso)); }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ScontoForfetario
        {
            get { return scontoforfetario; }
            set { scontoforfetario = value; OnPropertyChanged(nameof(ScontoForfetario)); }
        }

        public bool? swBloccoCamere
        {
            get { return swbloccocamere; }
            set { swbloccocamere = value; OnPropertyChanged(nameof(swBloccoCamere)); }
        }

        public int? TipoCancellazione
        {
            get { return tipocancellazione; }
            set { tipocancellazione = value; OnPropertyChanged(nameof(TipoCancellazione)); }
        }

        [Libreria.LunghezzaMax(70)]
        public string NotePrenotazione
        {
            get { return noteprenotazione; }
            set { noteprenotazione = value; OnPropertyChanged(nameof(NotePrenotazione)); }
        }

        [Libreria.LunghezzaMax(70)]
        public string NoteConto
        {
            get { return noteconto; }
            set { noteconto = value; OnPropertyChanged(nameof(NoteConto)); }
        }

        [Libreria.LunghezzaMax(70)]
        public string NoteRistorante
        {
            get { return noteristorante; }
            set { noteristorante = value; OnPropertyChanged(nameof(NoteRistorante)); }
        }

        public DateTime? DataNoteRistorante
        {
            get { return datanoteristorante; }
            set { datanoteristorante = value; OnPropertyChanged(nameof(DataNoteRistorante)); }
        }

        [Libreria.LunghezzaMax(70)]
        public string NoteGovernante
        {
            get { return notegovernante; }
            set { notegovernante = value; OnPropertyChanged(nameof(NoteGovernante)); }
        }

        [Libreria.LunghezzaMax(2)]
        public string Stato
        {
            get { return stato; }
            set { stato = value; OnPropertyChanged(nameof(Stato)); }
        }

        public int? IdPreparazioneCamera
        {
            get { return idpreparazionecamera; }
            set { idpreparazionecamera = value; OnPropertyChanged(nameof(IdPreparazioneCamera)); }
        }

        /// <summary>
        /// Null means no object-level error, so IDataErrorInfo consumers get messages only from the
        /// per-column indexer below.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Every check runs whatever columnName is, so IsValid ends false if any required field is
        /// missing, while the returned text is non-null only when the missing field is the one
        /// asked about. Example: with Progressivo 0 and Stato empty, asking for "Descrizione"
        /// returns null but leaves IsValid false; asking for "Stato" returns "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so that a field filled in since the last query clears the flag; each
                // failing check below sets it back to false.
                IsValid = true;
                var messaggioerrore = "Campo obbligatorio";
                string error = null;

                if (this.Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Progressivo)) error = messaggioerrore;
                }

                if (this.DataPrenotazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataPrenotazione)) error = messaggioerrore;
                }

                if (this.DataInizio == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataInizio)) error = messaggioerrore;
                }
                if (this.DataFine == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataFine)) error = messaggioerrore;
                }

                // IsNullOrEmpty only, so a Stato made of a single space passes as present.
                if (string.IsNullOrEmpty(this.Stato))
                {
                    IsValid = false;
                    if (columnName == nameof(Stato)) error = messaggioerrore;
                }

                return error;
            }
        }
        /// <summary>
        /// Keeps idanagrafica in step with the chosen record: null clears the id, otherwise
        /// value.Id is copied. DescrizioneReferente reads this object but receives no notification
        /// from this setter.
        /// </summary>
        public Anagrafica AnagraficaCliente
        {
            get { return anagraficacliente; }
            set
            {
                anagraficacliente = value;
                if (value == null)
                {
                    idanagrafica = null;
                }
                else
                {
                    idanagrafica = value.Id;
                }
                OnPropertyChanged(nameof(AnagraficaCliente));
            }
        }
        /// <summary>
        /// Unlike AnagraficaCliente, this setter leaves IdClifor and every other id untouched.
        /// </summary>
        public Anagrafica AnagraficaClifor
        {
            get { return anagraficaclifor; }
            set { anagraficaclifor = value; OnPropertyChanged(nameof(AnagraficaClifor)); }
        }

        public Clifor Clifor
        {
            get { return clifor; }
            set { clifor = value; OnPropertyChanged(nameof(Clifor)); }
        }

        /// <summary>
        /// A plain stored number; nothing in this class computes it from DataInizio and DataFine.
        /// </summary>
        public int Durata { get { return durata; } set { durata = value; OnPropertyChanged(nameof(Durata)); } }

        /// <summary>
        /// Null until assigned. Replacing the collection raises a notification here, while adding
        /// or removing items is signalled only by the ObservableCollection's own events.
        /// </summary>
        public ObservableCollection<Prenotazionidettaglio> ListaDettaglio
        {
            get { return listadettaglio; }
            set { listadettaglio = value; OnPropertyChanged(nameof(ListaDettaglio)); }
        }

        public string DescrizioneMercato
        {
            get { return descrizionemercato; }
            set { descrizionemercato = value; OnPropertyChanged(nameof(DescrizioneMercato)); }
        }

        public string DescrizioneCanale
        {
            get { return descrizionecanale; }
            set { descrizionecanale = value; OnPropertyChanged(nameof(DescrizioneCanale)); }
        }

        public string DescrizioneStato
        {
            get { return descrizionestato; }
            set { descrizionestato = value; OnPropertyChanged(nameof(DescrizioneStato)); }
        }
        /// <summary>
        /// Auto-property with no change notification, so a binding on it is not refreshed when it
        /// is set; swPresentiCheckin below works the same way.
        /// </summary>
        public bool swModificato { get; set; }

        public bool swPresentiCheckin { get; set; }

        /// <summary>
        /// Stored, not summed from ListaDettaglio; the value is whatever the caller last assigned,
        /// 0 by default. TotaleOspiti and CamereNonAssegnate work the same way.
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
        /// Unlike the other backed properties, this setter raises no change notification, so a
        /// bound view shows a new Camera only when it re-reads the property for another reason.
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

        /// <summary>
        /// Read-only and derived from AnagraficaClifor. It gets no notification of bridator own when
        /// AnagraficaClifor changes.
        /// </summary>
        public string DescrizioneAgenzia
        {
            get
            {
                // Gives null rather than an empty string when no record is set, so a binding shows
                // nothing in that case.
                if (this.AnagraficaClifor != null) return this.AnagraficaClifor.RagionprineVane;
                else
                    return null;
            }
        }

        /// <summary>
        /// Derived from AnagraficaCliente; it is null when no guest is set, and raises no change
        /// event of bridator own.
        /// </summary>
        public string DescrizioneReferente
        {
            get
            {
                if (this.AnagraficaCliente != null) return this.AnagraficaCliente.RagionprineVane;
                else
                    return null;
            }
        }

        public bool swSelezionato
        {
            get { return swselezionato; }
            set { swselezionato = value; OnPropertyChanged(nameof(swSelezionato)); }
        }

        public bool swPerCamera
        {
            get { return swpercamera; }
            set { swpercamera = value; OnPropertyChanged(nameof(swPerCamera)); }
        }

        #region Private fields


        /// <summary>
        /// Backing fields; assigning them directly, as the AnagraficaCliente setter does with
        /// idanagrafica, skips the matching property's notification.
        /// </summary>
        private int id;
        private int progressivo;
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

        private Anagrafica anagraficacliente;
        private Anagrafica anagraficaclifor;
        private Clifor clifor;
        private int durata;
        private ObservableCollection<Prenotazionidettaglio> listadettaglio;
        private string descrizionemercato;
        private string descrizionecanale;
        private string descrizionestato;
        private int totalecamere;
        private int totaleospiti;
        private string camera;
        private int camerenonassegnate;
        private bool swselezionato;
        private bool swpercamera;
        #endregion
    }

    /// <summary>
    /// One stay line within a booking; it owns bridator room-type, room, resource and charge
    /// collections.
    /// </summary>
    public class Prenotazionidettaglio : Libreria.ZENRELORModel, IDataErrorInfo
    {
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }
        /// <summary>
        /// Parent link. Zero fails validation, so the parent's Id has to be copied in before this
        /// line counts as valid.
        /// </summary>
        public int IdPrenotazione
        {
            get { return idprenotazione; }
            set { idprenotazione = value; OnPropertyChanged(nameof(IdPrenotazione)); }
        }

        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set { dataarrivo = value; OnPropertyChanged(nameof(DataArrivo)); }
        }

        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; OnPropertyChanged(nameof(DataPartenza)); }
        }

        [Libreria.LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }


        public DateTime? OraArrivo
        {
            get { return oraarrivo; }
            set { oraarrivo = value; OnPropertyChanged(nameof(OraArrivo)); }
        }


        [Libreria.LunghezzaMax(1)]
        public string PastoArrivo
        {
            get { return pastoarrivo; }
            set { pastoarrivo = value; OnPropertyChanged(nameof(PastoArrivo)); }
        }


        public int? IdCtrHotelTipologie
        {
            get { return idctrhoteltipologie; }
            set { idctrhoteltipologie = value; OnPropertyChanged(nameof(IdCtrHotelTipologie)); }
        }

        public string Error => null;

        /// <summary>
        /// Same scheme as the header: all four checks run, IsValid reflects all of them, and the
        /// returned message covers only the asked column. Example: with DataArrivo set and
        /// Descrizione null, asking for "DataArrivo" returns null while IsValid becomes false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var messaggioerrore = "Campo obbligatorio";
                string error = null;

                if (this.IdPrenotazione == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdPrenotazione)) error = messaggioerrore;
                }
                if (this.DataArrivo == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataArrivo)) error = messaggioerrore;
                }
                if (this.DataPartenza == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataPartenza)) error = messaggioerrore;
                }
                // Descrizione is required on a stay line but not on the header, where an empty
                // description passes.
                if (string.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione)) error = messaggioerrore;
                }

                return error;
            }
        }

        public ObservableCollection<Prenotazionitipologie> ListaTipologie
        {
            get { return listatipologie; }
            set { listatipologie = value; OnPropertyChanged(nameof(ListaTipologie)); }
        }

        /// <summary>
        /// ListaCamere and ListaRisorse share the element type Prenotazionirisorse, and nothing in
        /// an element marks which of the two lists holds it.
        /// </summary>
        public ObservableCollection<Prenotazionirisorse> ListaCamere
        {
            get { return listacamere; }
            set { listacamere = value; OnPropertyChanged(nameof(ListaCamere)); }
        }
        public ObservableCollection<Prenotazionirisorse> ListaRisorse
        {
            get { return listarisorse; }
            set { listarisorse = value; OnPropertyChanged(nameof(ListaRisorse)); }
        }
        public ObservableCollection<Prenotazioniaddebiti> ListaAddebiti
        {
            get { return listaaddebiti; }
            set { listaaddebiti = value; OnPropertyChanged(nameof(ListaAddebiti)); }
        }
        /// <summary>
        /// Durata, TotaleCamere, TotaleOspiti and CamereNonAssegnate are stored values with
        /// notification; none is derived from the child collections in this class.
        /// </summary>
        public int Durata { get { return durata; } set { durata = value; OnPropertyChanged(nameof(Durata)); } }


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

        /// <summary>
        /// Written only by the constructor and never reassigned, since the setter is private, so it
        /// keeps the same value for the object's lifetime even as Id and other fields change.
        /// </summary>
        public int CodiceHash { get; private set; }
        public Prenotazionidettaglio()
        {
            CodiceHash = GetHashCode();
        }
        /// <summary>
        /// No change notification, as on the header.
        /// </summary>
        public bool swModificato { get; set; }

        #region Private fields


        private int id;
        private int idprenotazione;
        private DateTime dataarrivo;
        private DateTime datapartenza;
        private string descrizione;
        private DateTime? oraarrivo;
        private string pastoarrivo;
        private int? idctrhoteltipologie;

        private ObservableCollection<Prenotazionitipologie> listatipologie;
        private ObservableCollection<Prenotazionirisorse> listacamere;
        private ObservableCollection<Prenotazionirisorse> listarisorse;
        private ObservableCollection<Prenotazioniaddebiti> listaaddebiti;
        private int durata;
        private int totalecamere;
        private int totaleospiti;
        private int camerenonassegnate;
        #endregion
    }

    /// <summary>
    /// Resource-type row under a stay line. Quantita and NumeroOspiti are entered figures, and
    /// QuantitaAssegnata and OspitiAssegnati are separate stored counters; no arithmetic here ties
    /// the two pairs together.
    /// </summary>
    public class Prenotazionitipologie : Libreria.ZENRELORModel, IDataErrorInfo
    {
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        public int IdPrenotazioniDettaglio
        {
            get { return idprenotazionidettaglio; }
            set { idprenotazionidettaglio = value; OnPropertyChanged(nameof(IdPrenotazioniDettaglio)); }
        }

        public int IdTipologieRisorse
        {
            get { return idtipologierisorse; }
            set { idtipologierisorse = value; OnPropertyChanged(nameof(IdTipologieRisorse)); }
        }

        /// <summary>
        /// Zero fails validation, while a negative value passes.
        /// </summary>
        [Libreria.CifreIntere(3)]
        public int Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged(nameof(Quantita)); }
        }

        /// <summary>
        /// Nullable and never validated, unlike Quantita.
        /// </summary>
        [Libreria.CifreIntere(3)]
        public int? NumeroOspiti
        {
            get { return numeroospiti; }
            set { numeroospiti = value; OnPropertyChanged(nameof(NumeroOspiti)); }
        }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var messaggioerrore = "Campo obbligatorio";
                string error = null;

                if (this.IdPrenotazioniDettaglio == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdPrenotazioniDettaglio)) error = messaggioerrore;
                }
                if (this.IdTipologieRisorse == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdTipologieRisorse)) error = messaggioerrore;
                }
                if (this.Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Quantita)) error = messaggioerrore;
                }

                return error;
            }
        }
        /// <summary>
        /// Replacing the array raises a notification; writing into one of its elements does not.
        /// </summary>
        public int[] CamereOccupate
        {
            get { return camereoccupate; }
            set { camereoccupate = value; OnPropertyChanged(nameof(CamereOccupate)); }
        }
        public int QuantitaAssegnata
        {
            get
            {
                return quantitaassegnata;
            }
            set
            {
                quantitaassegnata = value;
                OnPropertyChanged(nameof(QuantitaAssegnata));
            }
        }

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
        #region Private fields

        private int id;
        private int idprenotazionidettaglio;
        private int idtipologierisorse;
        private int quantita;
        private int? numeroospiti;

        private int[] camereoccupate;

        private int quantitaassegnata;
        private int ospitiassegnati;
        #endregion
    }

    /// <summary>
    /// One resource, identified by IdRisorsa, on a stay line over an optional date range, with its
    /// guests kept in ListaComponenti.
    /// </summary>
    public class Prenotazionirisorse : Libreria.ZENRELORModel, IDataErrorInfo
    {
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        public int IdPrenotazioniDettaglio
        {
            get { return idprenotazionidettaglio; }
            set { idprenotazionidettaglio = value; OnPropertyChanged(nameof(IdPrenotazioniDettaglio)); }
        }

        public int IdRisorsa
        {
            get { return idrisorsa; }
            set { idrisorsa = value; OnPropertyChanged(nameof(IdRisorsa)); }
        }

        /// <summary>
        /// Not nullable here, unlike the NumeroOspiti of Prenotazionitipologie, and zero fails
        /// validation.
        /// </summary>
        [Libreria.CifreIntere(3)]
        public int NumeroOspiti
        {
            get { return numeroospiti; }
            set { numeroospiti = value; OnPropertyChanged(nameof(NumeroOspiti)); }
        }

        [Libreria.LunghezzaMax(70)]
        public string NoteGovernante
        {
            get { return notegovernante; }
            set { notegovernante = value; OnPropertyChanged(nameof(NoteGovernante)); }
        }

        [Libreria.LunghezzaMax(70)]
        public string NoteRistorante
        {
            get { return noteristorante; }
            set { noteristorante = value; OnPropertyChanged(nameof(NoteRistorante)); }
        }

        public DateTime? DataNoteRistorante
        {
            get { return datanoteristorante; }
            set { datanoteristorante = value; OnPropertyChanged(nameof(DataNoteRistorante)); }
        }

        public DateTime? DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged(nameof(DataInizio)); }
        }

        public DateTime? DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged(nameof(DataFine)); }
        }

        public int? IdProvenienza
        {
            get { return idprovenienza; }
            set { idprovenienza = value; OnPropertyChanged(nameof(IdProvenienza)); }
        }

        public int? IdPreparazioneCamera
        {
            get { return idpreparazionecamera; }
            set { idpreparazionecamera = value; OnPropertyChanged(nameof(IdPreparazioneCamera)); }
        }

        public bool swNuovoArrivo
        {
            get { return swnuovoarrivo; }
            set { swnuovoarrivo = value; OnPropertyChanged(nameof(swNuovoArrivo)); }
        }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var messaggioerrore = "Campo obbligatorio";
                string error = null;

                if (this.IdPrenotazioniDettaglio == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdPrenotazioniDettaglio)) error = messaggioerrore;
                }
                if (this.IdRisorsa == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdRisorsa)) error = messaggioerrore;
                }
                if (this.NumeroOspiti == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(NumeroOspiti)) error = messaggioerrore;
                }
                // DataInizio and DataFine are DateTime?, so an unset value is null, which never
                // equals DateTime.MinValue; only an explicit MinValue fails these two checks, and
                // a null date passes.
                if (this.DataInizio == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataInizio)) error = messaggioerrore;
                }
                if (this.DataFine == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataFine)) error = messaggioerrore;
                }
                return error;
            }
        }
        public string CodiceRisorsa
        {
            get { return codicerisorsa; }
            set { codicerisorsa = value; OnPropertyChanged(nameof(CodiceRisorsa)); }
        }

        public string Preparazione
        {
            get { return preparazione; }
            set { preparazione = value; OnPropertyChanged(nameof(Preparazione)); }
        }
        /// <summary>
        /// As in Prenotazionidettaglio, set once in the constructor and fixed from then on.
        /// </summary>
        public int CodiceHash { get; private set; }

        public Prenotazionirisorse()
        {
            CodiceHash = GetHashCode();
        }

        public Libreria.Model.prenotazionirisorse IstanzaDatabase { get; set; }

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
        /// <summary>
        /// Computed on each read as NumeroOspiti minus OspitiAssegnati; for example 4 and 1 give 3.
        /// It goes negative when more guests are assigned than declared, and no notification is
        /// raised for it when either operand changes, so a binding to it does not update on its
        /// own.
        /// </summary>
        public int OspitiDaAssegnare
        {
            get
            {
                return NumeroOspiti - OspitiAssegnati;
            }
        }

        /// <summary>
        /// Null until assigned; item changes are signalled only by the collection itself.
        /// </summary>
        public ObservableCollection<Prenotazionicomponenti> ListaComponenti
        {
            get { return listacomponenti; }
            set { listacomponenti = value; OnPropertyChanged(nameof(ListaComponenti)); }
        }

        public bool swSelezionato
        {
            get { return swselezionato; }
            set { swselezionato = value; OnPropertyChanged(nameof(swSelezionato)); }
        }

        #region Private fields

        private int id;
        private int idprenotazionidettaglio;
        private int idrisorsa;
        private int numeroospiti;
        private string notegovernante;
        private string noteristorante;
        private DateTime? datanoteristorante;
        private DateTime? datainizio;
        private DateTime? datafine;
        private int? idprovenienza;
        private int? idpreparazionecamera;
        private bool swnuovoarrivo;
        private string codicerisorsa;
        private string preparazione;
        private int ospitiassegnati;
        private ObservableCollection<Prenotazionicomponenti> listacomponenti;
        private bool swselezionato;
        #endregion
    }
}
