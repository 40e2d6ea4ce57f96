/*
 * Bindable models hold the choices for printing or sending a payroll book: the firm (Studio),
 * company, activity, employee, flags, copies, date and time. Most setters store the value and then
 * call the inherited OnPropertyChanged with the property's own name. Changing Azienda clears
 * Attivita and Dipendente, so a caller should set the company first and the activity and employee
 * after it. The empty subclasses give types from other namespaces a name in this one. The plain
 * classes at the end carry data to send to an app and read its reply.
 */
using CalcoloCedolini.Model;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;
using static CalcoloCedolini.Model.Aziendeenti;

namespace LibroUnico.Model
{   
    /// <summary>
    /// Holds the whole selection for one print run. Studio, Azienda, Attivita, Dipendente,
    /// Cedolinitipi and SelezioniAnagrafica are null until a caller assigns them.
    /// </summary>
    public class LibroUnico : ZENRELORModel
    {
        private Studio studio;
        public Studio Studio
        {
            get { return studio; }
            set
            {
                studio = value;
                OnPropertyChanged("Studio");
            }
        }
        private Aziende azienda;
        public Aziende Azienda
        {
            get { return azienda; }
            set
            {
                // The old value is kept so the setter can compare it with the new one.
                var oldValue = azienda;
                azienda = value;

                // Uses != on the two references. Assigning the same object again keeps the current
                // activity and employee. Assigning another company, or null over a company, resets
                // both. Assigning null when the value is already null resets nothing.
                if (azienda != oldValue)
                {
                    // Both are cleared through their own setters. The Attivita and Dipendente
                    // notifications therefore fire before the Azienda notification on the next
                    // line.
                    Attivita = null;
                    Dipendente = null;
                }

                OnPropertyChanged("Azienda");
            }

        }

        private Aziendeattivita attivita;
        public Aziendeattivita Attivita
        {
            get { return attivita; }
            set
            {
                attivita = value;
                OnPropertyChanged("Attivita");
            }
        }

        private Dipendenti dipendente;
        public Dipendenti Dipendente
        {
            get { return dipendente; }
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }

        /// <summary>
        /// Both ordering flags start true. The other sw flags in this class start false.
        /// </summary>
        private bool swordinedipendenti = true;
        public bool swOrdineDipendenti
        {
            get { return swordinedipendenti; }
            set
            {
                swordinedipendenti = value;
                OnPropertyChanged("swOrdineDipendenti");
            }
        }

        private bool swordineaziende = true;
        public bool swOrdineAziende
        {
            get { return swordineaziende; }
            set
            {
                swordineaziende = value;
                OnPropertyChanged("swOrdineAziende");
            }
        }

        private bool swstampaprova = false;
        public bool swStampaProva
        {
            get { return swstampaprova; }
            set
            {
                swstampaprova = value;
                OnPropertyChanged("swStampaProva");
            }
        }

        private bool swesclusionepresenze = false;
        public bool swEsclusionePresenze
        {
            get { return swesclusionepresenze; }
            set
            {
                swesclusionepresenze = value;
                OnPropertyChanged("swEsclusionePresenze");
            }
        }

        private bool swesclusionecorpo = false;
        public bool swEsclusioneCorpo
        {
            get { return swesclusionecorpo; }
            set
            {
                swesclusionecorpo = value;
                OnPropertyChanged("swEsclusioneCorpo");
            }
        }
        
        private bool swcedolinocommittenti;
        public bool swCedolinoCommittenti
        {
            get { return swcedolinocommittenti; }
            set
            {
                swcedolinocommittenti = value;
                OnPropertyChanged("swCedolinoCommittenti");
            }
        }

        /// <summary>
        /// Defaults to 2. Any int is stored as given, including zero or a negative value, because
        /// the setter does no range check.
        /// </summary>
        private int numerocopie = 2;
        public int NumeroCopie
        {
            get { return numerocopie; }
            set
            {
                numerocopie = value;
                OnPropertyChanged("NumeroCopie");
            }
        }

        /// <summary>
        /// DateTime.Today is read once, when the object is created. It gives that day at midnight
        /// and does not move forward later.
        /// </summary>
        private DateTime datastampa = DateTime.Today;
        public DateTime DataStampa
        {
            get { return datastampa; }
            set
            {
                datastampa = value;
                OnPropertyChanged("DataStampa");
            }
        }

        /// <summary>
        /// Takes the time of day at the moment the object is created. An object that lives for a
        /// long time keeps that creation time until OraStampa is set.
        /// </summary>
        private TimeSpan orastampa = DateTime.Now.TimeOfDay;
        public TimeSpan OraStampa
        {
            get { return orastampa; }
            set
            {
                orastampa = value;
                OnPropertyChanged("OraStampa");
            }
        }

        private Cedolinitipi cedolinitipi;
        public Cedolinitipi Cedolinitipi
        {
            get { return cedolinitipi; }
            set
            {
                cedolinitipi = value;
                OnPropertyChanged("Cedolinitipi");
            }
        }

        private SelezioniAnagrafiche selezionaanagrafica;
        public SelezioniAnagrafiche SelezioniAnagrafica
        {
            get { return selezionaanagrafica; }
            set
            {
                selezionaanagrafica = value;
                OnPropertyChanged("SelezioniAnagrafica");
            }
        }

        private string testo;
        public string Testo
        {
            get { return testo; }
            set
            {
                testo = value;
                OnPropertyChanged("Testo");
            }
        }
        
        /// <summary>
        /// Starts at 0 and changes only when a caller assigns it. Nothing in this class increments
        /// it.
        /// </summary>
        private int ultimonumerovidimazione;
        public int UltimoNumeroVidimazione
        {
            get { return ultimonumerovidimazione; }
            set
            {
                ultimonumerovidimazione = value;
                OnPropertyChanged("UltimoNumeroVidimazione");
            }
        }

        private bool swstampasuddivisa;
        public bool swStampaSuddivisa
        {
            get { return swstampasuddivisa; }
            set
            {
                swstampasuddivisa = value;
                OnPropertyChanged("swStampaSuddivisa");
            }
        }
    }

    /// <summary>
    /// Id and IdAnagrafica are separate ints and both default to 0. The LUL fields are nullable, so
    /// null means that no value has been set.
    /// </summary>
    public class Studio : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idanagrafica;
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        private string codicefiscale;
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        private string iban;
        public string Iban
        {
            get { return iban; }
            set
            {
                iban = value;
                OnPropertyChanged("Iban");
            }
        }

        private string numeroautorizzazionelul;
        public string NumeroAutorizzazioneLul
        {
            get { return numeroautorizzazionelul; }
            set
            {
                numeroautorizzazionelul = value;
                OnPropertyChanged("NumeroAutorizzazioneLul");
            }
        }

        /// <summary>
        /// Null stands for no date, which is a different state from a default DateTime.
        /// </summary>
        private DateTime? dataautorizzazionelul;
        public DateTime? DataAutorizzazioneLul
        {
            get { return dataautorizzazionelul; }
            set
            {
                dataautorizzazionelul = value;
                OnPropertyChanged("DataAutorizzazioneLul");
            }
        }

        private Int32? sedeautorizzazionelul;
        public Int32? SedeAutorizzazioneLul
        {
            get { return sedeautorizzazionelul; }
            set
            {
                sedeautorizzazionelul = value;
                OnPropertyChanged("SedeAutorizzazioneLul");
            }
        }

        /// <summary>
        /// A nullable Boolean, so it has three states: true, false and null for unset. Callers must
        /// handle null separately from false.
        /// </summary>
        private Boolean? swstampastudiolul;
        public Boolean? swStampaStudioLul
        {
            get { return swstampastudiolul; }
            set
            {
                swstampastudiolul = value;
                OnPropertyChanged("swStampaStudioLul");
            }
        }

        private string testostampanomestudio;
        public string TestoStampaNomeStudio
        {
            get { return testostampanomestudio; }
            set
            {
                testostampanomestudio = value;
                OnPropertyChanged("TestoStampaNomeStudio");
            }
        }
    }

    /// <summary>
    /// Adds no members. It lets code in LibroUnico.Model use the name Aziende while reusing the
    /// base type's data and behaviour.
    /// </summary>
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {

    }

    public class Aziendeattivita : CalcoloCedolini.Model.Aziendeattivita
    {

    }
    /// <summary>
    /// Also adds nothing. Inside this namespace the unqualified name Aziendeenti means this
    /// subclass, while the using static at the top imports the static members of the
    /// CalcoloCedolini type.
    /// </summary>
    public class Aziendeenti : CalcoloCedolini.Model.Aziendeenti
    {

    }
    public class Entibilaterali : CalcoloCedolini.Model.Entibilaterali
    {

    }
    public class Cedolinitipi : CalcoloCedolini.Model.Cedolinitipi
    {

    }

    /// <summary>
    /// A plain class without change notification, so the view does not see edits to bridator fields
    /// after it is bound.
    /// </summary>
    public class Dipendenti
    {
        /// <summary>
        /// Both ints default to 0 and Nominativo defaults to null until they are assigned.
        /// </summary>
        public int IdRapportoLavoroVarianti { get; set; }
        public int Progressivo { get; set; }
        public string Nominativo { get; set; }
    }

    /// <summary>
    /// Adds one list of Int32 values to the inherited selection type.
    /// </summary>
    public class SelezioniAnagrafiche : GestioneAnagrafica.Model.SelezioniAnagrafiche
    {
        /// <summary>
        /// Null until assigned. Replacing the whole collection goes through the setter and its
        /// notification. Adding or removing items is reported only by the ObservableCollection's
        /// own collection-changed event.
        /// </summary>
        private ObservableCollection<Int32> selezionianagrafichedettaglio;
        public ObservableCollection<Int32> SelezioniAnagraficheDettaglio
        {
            get { return selezionianagrafichedettaglio; }
            set
            {
                selezionianagrafichedettaglio = value;
                OnPropertyChanged("SelezioniAnagraficheDettaglio");
            }
        }
    }

    /// <summary>
    /// Describes one recipient row for sending by email. Here Dipendente is a plain string, unlike
    /// LibroUnico.Dipendente, which is a Dipendenti object.
    /// </summary>
    public class DatiEmail : ZENRELORModel
    {
        private string dipendente;
        public string Dipendente
        {
            get => dipendente;
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }
        private string indirizzoemail;
        public string IndirizzoEmail
        {
            get { return indirizzoemail; }
            set
            {
                indirizzoemail = value;
                OnPropertyChanged("IndirizzoEmail");
            }
        }

        /// <summary>
        /// Starts false, so a row counts as chosen only after something sets it to true.
        /// </summary>
        private bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        private string file;
        public string File
        {
            get { return file; }
            set
            {
                file = value;
                OnPropertyChanged("File");
            }
        }

        private string password;
        public string Password
        {
            get { return password; }
            set
            {
                password = value;
                OnPropertyChanged("Password");
            }
        }
    }

    /// <summary>
    /// A plain carrier with automatic properties and no notification. The ints default to 0 and the
    /// strings to null.
    /// </summary>
    public class DatiInvio
    {
        public string licenzauso { get; set; }
        public string codicefiscale { get; set; }
        public int mesecompetenza { get; set; }
    }

    /// <summary>
    /// Carries one payslip's data for the app. Ids such as IdAzienda and IdConsulente are strings
    /// here, unlike the int Id values elsewhere in this file. IdCedoliniTipi and MeseCompetenza
    /// default to 0, and every string defaults to null.
    /// </summary>
    public class DatoAPPCedolino
    {
        public string IdUtente { get; set; }
        public string IdAzienda { get; set; }
        public int MeseCompetenza { get; set; }
        public string RagSocialeAzienda { get; set; }
        public int IdCedoliniTipi { get; set; }
        public string Descrizione { get; set; }
        public string Cedolino { get; set; }
        public string Email { get; set; }
        public string IdConsulente { get; set; }
        public string RagionprineVaneConsulente { get; set; }
        public string RagionprineVaneDipendente { get; set; }
        public string Tipo { get; set; }
        public string LicenzaUso { get; set; }
        public string EmailAzienda { get; set; }
        public string EmailConsulente { get; set; }
    }

    /// <summary>
    /// Reply read back from the app. Bridator lower-case names must match the keys in the response, and
    /// any key that is absent stays null.
    /// </summary>
    public class RispostaApp
    {
        /// <summary>
        /// Both values are kept as text exactly as received. This class does not interpret esito or
        /// errori.
        /// </summary>
        public string esito { get; set; }
        public string errori { get; set; }
    }
}
