/*
 * Describes one bill recipient: codes, room and description, arrival and departure dates, advances
 * and deposit, the TassaSoggiorno amounts and flags, and the collections of charges, accounts and
 * advance payments that belong to it. Most properties store their value and notify under their own
 * name, but the auto-properties from DataPrenotazione to CodiceLingua raise no notification. The
 * only stored derived value is TassaSoggiornoResidua. It is recomputed only inside the
 * TassaSoggiornoDovuta setter, so TassaSoggiornoEffettuata has to be assigned before
 * TassaSoggiornoDovuta. Nominativo is read-only and comes from the linked Anagrafica.
 */
using System;
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;

using Libreria;
using GestioneAnagrafica.Model;

namespace Conto.Model
{
    /// <summary>
    /// Unlike Addebiti, it does not implement IDataErrorInfo, so no field is validated here.
    /// </summary>
    public class Destinatari : ZENRELORModel
    {
        private int id;
        private string codice;
        private string camera;
        private int progressivo;
        private string descrizione;
        private string arrangiamento;
        private int idstruttura;
        private bool swcontiseparati;
        private bool swnr;
        private bool selezionato;
        /// <summary>
        /// The collection fields have no initializer and stay null until assigned, so a caller must
        /// check for null before enumerating them.
        /// </summary>
        private ObservableCollection<Addebiti> listaaddebiti;
        /// <summary>
        /// Kept apart from listaaddebiti; nothing in this class fills either list from the other.
        /// </summary>
        private ObservableCollection<Addebiti> listaaddebitiraggruppati;
        private ObservableCollection<Prenotazioniconti> listaconti;
        /// <summary>
        /// The two Anagrafica references are independent; Nominativo reads only anagrafica, never
        /// anagraficaclifor.
        /// </summary>
        private Anagrafica anagraficaclifor;
        private Anagrafica anagrafica;
        private decimal acconto;
        private decimal accontoagenzia;
        private decimal deposito;
        private DateTime dataarrivo;
        private DateTime datapartenza;
        /// <summary>
        /// A byte, so it holds only 0 to 255.
        /// </summary>
        private byte contoacconto;
        /// <summary>
        /// Not tied to AnagraficaClifor; setting one does not change the other.
        /// </summary>
        private int? idclifor;
        private string note;
        private bool swtassasoggiornoperconto;
        private bool swtassasoggiornocapogruppo;
        private string esenzionetassasoggiorno;
        private DateTime? decorrenzaesenzionetassasoggiorno;
        private decimal? tassasoggiornoeffettuata;
        private decimal? tassasoggiornodovuta;
        private int? idprenotazioni;
        private decimal? tassasoggiornoresidua;
        private string packagenumber;
        private string avviso;
        private string avvisocomponente;
        private bool swaccontoagenzia;
        /// <summary>
        /// Non-nullable, so an unassigned value is 0.
        /// </summary>
        private int idschedeps;
        private ObservableCollection<Cassaacconti> listaacconti;
        private bool? swforzaturatassacliente;
        private int? idanagraficaintestazione;
        private string stato;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// Addebiti has its own Camera property; nothing here copies the value between the two.
        /// </summary>
        public string Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        public int Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string Arrangiamento
        {
            get { return arrangiamento; }
            set
            {
                arrangiamento = value;
                OnPropertyChanged("Arrangiamento");
            }
        }

        public int IdStruttura
        {
            get { return idstruttura; }
            set
            {
                idstruttura = value;
                OnPropertyChanged("IdStruttura");
            }
        }

        /// <summary>
        /// Plain flag; nothing in this class reads swContiSeparati or swNR.
        /// </summary>
        public bool swContiSeparati
        {
            get { return swcontiseparati; }
            set
            {
                swcontiseparati = value;
                OnPropertyChanged("swContiSeparati");
            }
        }

        public bool swNR
        {
            get { return swnr; }
            set
            {
                swnr = value;
                OnPropertyChanged("swNR");
            }
        }

        /// <summary>
        /// Stored and notified only; no logic here depends on it.
        /// </summary>
        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        /// <summary>
        /// These auto-properties raise no notification, so a view bound to them is not refreshed
        /// when they change after binding.
        /// </summary>
        public DateTime DataPrenotazione { get; set; }
        public bool swPresenzaCarte { get; set; }
        public bool swTassaSoggiornoManuale { get; set; }
        public string CodiceBonus { get; set; }
        public decimal? ImportoBonus { get; set; }
        public int TavoliAperti { get; set; }
        public string TavoloAperto { get; set; }
        public string CodiceLingua { get; set; }

        /// <summary>
        /// Setting the property replaces the whole collection reference and notifies; adding or
        /// removing items inside it is signalled by ObservableCollection itself, not by this class.
        /// </summary>
        public ObservableCollection<Addebiti> ListaAddebiti
        {
            get { return listaaddebiti; }
            set
            {
                listaaddebiti = value;
                OnPropertyChanged("ListaAddebiti");
            }
        }

        /// <summary>
        /// Has its own reference, so changing ListaAddebiti does not touch this list.
        /// </summary>
        public ObservableCollection<Addebiti> ListaAddebitiRaggruppati
        {
            get { return listaaddebitiraggruppati; }
            set
            {
                listaaddebitiraggruppati = value;
                OnPropertyChanged("ListaAddebitiRaggruppati");
            }
        }

        public ObservableCollection<Prenotazioniconti> ListaConti
        {
            get { return listaconti; }
            set
            {
                listaconti = value;
                OnPropertyChanged("ListaConti");
            }
        }

        public Anagrafica AnagraficaClifor
        {
            get { return anagraficaclifor; }
            set
            {
                anagraficaclifor = value;
                OnPropertyChanged("AnagraficaClifor");
            }
        }

        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }

        /// <summary>
        /// Computed on each read and returns string.Empty when Anagrafica is null. The Anagrafica
        /// setter notifies only "Anagrafica", so this class raises nothing for Nominativo when the
        /// linked record is replaced.
        /// </summary>
        public string Nominativo
        {
            get
            {
                string nominativo = string.Empty;
                if (Anagrafica != null)
                    nominativo = Anagrafica.RagionprineVane;
                return nominativo;
            }
        }

        /// <summary>
        /// Acconto, AccontoAgenzia and Deposito are independent amounts; nothing here sums them or
        /// ties AccontoAgenzia to swAccontoAgenzia.
        /// </summary>
        public decimal Acconto
        {
            get { return acconto; }
            set
            {
                acconto = value;
                OnPropertyChanged("Acconto");
            }
        }

        public decimal AccontoAgenzia
        {
            get { return accontoagenzia; }
            set
            {
                accontoagenzia = value;
                OnPropertyChanged("AccontoAgenzia");
            }
        }

        public decimal Deposito
        {
            get { return deposito; }
            set
            {
                deposito = value;
                OnPropertyChanged("Deposito");
            }
        }

        /// <summary>
        /// The order of DataArrivo and DataPartenza is not checked here.
        /// </summary>
        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }

        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }

        public byte ContoAcconto
        {
            get { return contoacconto; }
            set
            {
                contoacconto = value;
                OnPropertyChanged("ContoAcconto");
            }
        }

        public int? IdClifor
        {
            get { return idclifor; }
            set
            {
                idclifor = value;
                OnPropertyChanged("IdClifor");
            }
        }

        public string Note
        {
            get { return note; }
            set
            {
                note = value;
                OnPropertyChanged("Note");
            }
        }

        public bool swTassaSoggiornoPerConto
        {
            get { return swtassasoggiornoperconto; }
            set
            {
                swtassasoggiornoperconto = value;
                OnPropertyChanged("swTassaSoggiornoPerConto");
            }
        }

        public bool swTassaSoggiornoCapogruppo
        {
            get { return swtassasoggiornocapogruppo; }
            set
            {
                swtassasoggiornocapogruppo = value;
                OnPropertyChanged("swTassaSoggiornoCapogruppo");
            }
        }

        public string EsenzioneTassaSoggiorno
        {
            get { return esenzionetassasoggiorno; }
            set
            {
                esenzionetassasoggiorno = value;
                OnPropertyChanged("EsenzioneTassaSoggiorno");
            }
        }

        public DateTime? DecorrenzaEsenzioneTassaSoggiorno
        {
            get { return decorrenzaesenzionetassasoggiorno; }
            set
            {
                decorrenzaesenzionetassasoggiorno = value;
                OnPropertyChanged("DecorrenzaEsenzioneTassaSoggiorno");
            }
        }

        /// <summary>
        /// Setting this value does not recompute TassaSoggiornoResidua; only the
        /// TassaSoggiornoDovuta setter does.
        /// </summary>
        public decimal? TassaSoggiornoEffettuata
        {
            get { return tassasoggiornoeffettuata; }
            set
            {
                tassasoggiornoeffettuata = value;
                OnPropertyChanged("TassaSoggiornoEffettuata");
            }
        }

        /// <summary>
        /// Computes the remainder from the getters, so it uses the new TassaSoggiornoDovuta and
        /// whatever TassaSoggiornoEffettuata holds now. For example, setting Effettuata to 2 before
        /// setting Dovuta to 6 passes (6, 2) to SottraiValore, while setting them in the other
        /// order passes (6, null). The notification for TassaSoggiornoResidua is raised before the
        /// one for TassaSoggiornoDovuta.
        /// </summary>
        public decimal? TassaSoggiornoDovuta
        {
            get { return tassasoggiornodovuta; }
            set
            {
                tassasoggiornodovuta = value;
                TassaSoggiornoResidua = FunzioniNumeriche.SottraiValore(TassaSoggiornoDovuta, TassaSoggiornoEffettuata);
                OnPropertyChanged("TassaSoggiornoDovuta");
            }
        }

        public int? IdPrenotazioni
        {
            get { return idprenotazioni; }
            set
            {
                idprenotazioni = value;
                OnPropertyChanged("IdPrenotazioni");
            }
        }

        /// <summary>
        /// Public setter, but any later assignment of TassaSoggiornoDovuta overwrites the value.
        /// </summary>
        public decimal? TassaSoggiornoResidua
        {
            get { return tassasoggiornoresidua; }
            set
            {
                tassasoggiornoresidua = value;
                OnPropertyChanged("TassaSoggiornoResidua");
            }
        }

        public string PackageNumber
        {
            get { return packagenumber; }
            set
            {
                packagenumber = value;
                OnPropertyChanged("PackageNumber");
            }
        }

        /// <summary>
        /// Avviso and AvvisoComponente are two independent strings; neither is derived from the
        /// other.
        /// </summary>
        public string Avviso
        {
            get { return avviso; }
            set
            {
                avviso = value;
                OnPropertyChanged("Avviso");
            }
        }

        public string AvvisoComponente
        {
            get { return avvisocomponente; }
            set
            {
                avvisocomponente = value;
                OnPropertyChanged("AvvisoComponente");
            }
        }

        /// <summary>
        /// A separate flag from the AccontoAgenzia amount; setting one leaves the other unchanged.
        /// </summary>
        public bool swAccontoAgenzia
        {
            get { return swaccontoagenzia; }
            set
            {
                swaccontoagenzia = value;
                OnPropertyChanged("swAccontoAgenzia");
            }
        }

        public int IdSchedeps
        {
            get { return idschedeps; }
            set
            {
                idschedeps = value;
                OnPropertyChanged("IdSchedeps");
            }
        }

        /// <summary>
        /// A collection of Cassaacconti records, unrelated in this class to the Acconto and
        /// AccontoAgenzia amounts.
        /// </summary>
        public ObservableCollection<Cassaacconti> ListaAcconti
        {
            get { return listaacconti; }
            set
            {
                listaacconti = value;
                OnPropertyChanged("ListaAcconti");
            }
        }

        /// <summary>
        /// Nullable, so null, true and false are three distinct states for callers.
        /// </summary>
        public bool? swForzaturaTassaCliente
        {
            get { return swforzaturatassacliente; }
            set
            {
                swforzaturatassacliente = value;
                OnPropertyChanged("swForzaturaTassaCliente");
            }
        }

        /// <summary>
        /// Not linked to the Anagrafica or AnagraficaClifor objects; setting it loads nothing.
        /// </summary>
        public int? IdAnagraficaIntestazione
        {
            get { return idanagraficaintestazione; }
            set
            {
                idanagraficaintestazione = value;
                OnPropertyChanged("IdAnagraficaIntestazione");
            }
        }

        /// <summary>
        /// Free text; nothing here restricts its values.
        /// </summary>
        public string Stato
        {
            get { return stato; }
            set
            {
                stato = value;
                OnPropertyChanged("Stato");
            }
        }
    }
}
