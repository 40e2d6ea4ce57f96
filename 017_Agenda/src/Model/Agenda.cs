/*
 * Models one diary appointment: its technician, subject, place, start and end dates and times,
 * recurrence rules, linked Anagrafica record, reminders and expense notes. Most settable members
 * raise a change notification through OnPropertyChanged so bound views refresh. The dates,
 * recurrence-day fields and ids are plain auto-properties that raise none. Setting TipoRicorrenza
 * also recomputes IsRicorrente. The string indexer reports per-field validation messages to WPF
 * and recomputes IsValid for the whole object on every call.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Agenda.Model
{
    public class Agenda : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Starts false, so an appointment with no recurrence type reads as non-recurring until
        /// TipoRicorrenza is set.
        /// </summary>
        private bool isricorrente = false;

        /// <summary>
        /// Flags start false rather than null, so the nullable FlagGiornoIntero reads as a definite
        /// false on a new appointment.
        /// </summary>
        public Agenda()
        {
            this.FlagGiornoIntero = false;
            this.FlagPromemoria = false;
            this.IsAppuntamento = false;
        }
        public int Id { get; set; }
        public Tecnico Tecnico { 
            get => tecnico;
            set { tecnico = value;OnPropertyChanged("Tecnico"); }
        }
        private Tecnico tecnico;
        public string oggetto;
        [LunghezzaMax(255)]
        public string Oggetto {
            get => oggetto;
            set { oggetto = value; OnPropertyChanged("Oggetto"); }
        }
        private string luogo;
        [LunghezzaMax(255)]
        public string Luogo
        {
            get => luogo;
            set { luogo = value; OnPropertyChanged("Luogo"); }
        }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        private TimeSpan? orainizio;
        public TimeSpan? OraInizio
        {
            get => orainizio;
            set { orainizio = value; OnPropertyChanged("OraInizio"); }
        }
        private TimeSpan? orafine;
        public TimeSpan? OraFine {
            get => orafine;
            set { orafine = value; OnPropertyChanged("OraFine"); }
        }
        public bool? FlagGiornoIntero { get; set; }
        public Tabelle TipoAgenda { get; set; }
        private bool flagPromemoria;
        public bool FlagPromemoria { 
            get =>flagPromemoria;
            set { flagPromemoria = value; OnPropertyChanged("FlagPromemoria"); }
        }
        private Tabelle tiporicorrenza;
        public Tabelle TipoRicorrenza {
            get => tiporicorrenza;
            // The TipoRicorrenza notification is raised before IsRicorrente is updated, so a
            // handler of that first notification still reads the previous IsRicorrente.
            set { tiporicorrenza = value; OnPropertyChanged("TipoRicorrenza");
                // Recurring only when a type is set and it has a Descrizione; a null type, or a
                // type with a null Descrizione, clears the flag, which raises its own
                // notification.
                if (tiporicorrenza != null)
                {
                    if (tiporicorrenza.Descrizione != null)
                        IsRicorrente = true;
                    else IsRicorrente = false;
                }
                else IsRicorrente = false;
            }
        }
        public int? NumeroRicorrenze { get; set; }
        private DateTime scadenzaricorrenze;
        public DateTime ScadenzaRicorrenze
        {
            get => scadenzaricorrenze;
            set { scadenzaricorrenze = value; OnPropertyChanged("ScadenzaRicorrenze"); }
        }
        public int? FrequenzaRicorrenza { get; set; }
        public bool? SoloFeriale { get; set; }
        public bool? RicorrenzaLunedi { get; set; }
        public bool? RicorrenzaMartedi { get; set; }
        public bool? RicorrenzaMercoledi { get; set; }
        public bool? RicorrenzaGiovedi { get; set; }
        public bool? RicorrenzaVenerdi { get; set; }
        public bool? RicorrenzaSabato { get; set; }
        public bool? RicorrenzaDomenica { get; set; }
        public int? GiornoRicorrenza { get; set; }
        public string NumeroSettimana { get; set; }
        public int? MeseRicorrenza { get; set; }
        public GestioneAnagrafica.Model.Anagrafica anagrafica;
        public GestioneAnagrafica.Model.Anagrafica Anagrafica { get => anagrafica;
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
        }
        public int? IdModificato { get; set; }
        public int? IdEliminato { get; set; }
        private bool isappuntamento;
        /// <summary>
        /// Returning null means WPF shows no object-level error; problems are reported only per
        /// column through the indexer.
        /// </summary>
        public string Error => null;
        public bool IsAppuntamento { get => isappuntamento;
            set { isappuntamento = value; OnPropertyChanged("IsAppuntamento"); }
        }
        public bool IsRicorrente { get => isricorrente;
            set { isricorrente = value; OnPropertyChanged("IsRicorrente"); }
        }
        private string oggettocompleto;
        /// <summary>
        /// Oggetto followed by the client's RagionprineVane when one is linked. For example,
        /// "Revisione" with "Rossi" gives "Revisione Rossi".
        /// </summary>
        public string OggettoCompleto {
            get
            {
                // Rebuilt from the fields on each read, so it follows Oggetto and Anagrafica, but
                // no change notification is ever raised for OggettoCompleto itself.
                oggettocompleto = this.oggetto;
                if(this.anagrafica != null)
                {
                    oggettocompleto = oggettocompleto + " " + anagrafica.RagionprineVane;
                }
                return oggettocompleto;
            }
        }
        public ObservableCollection<Promemoria> Notifiche { get; set; }
        private ObservableCollection<NotaSpese> listanotaSpese;
        public ObservableCollection<NotaSpese> ListaNotaSpese { 
            get => listanotaSpese;
            set { listanotaSpese = value; OnPropertyChanged("ListaNotaSpese"); }
        }
        /// <summary>
        /// WPF calls this with one property name at a time. Every call re-runs all the rules and
        /// resets IsValid to the overall result, but the message comes back only when a failing
        /// rule matches columnName. For example, asking for "Luogo" returns null even when Oggetto
        /// is empty, yet IsValid still becomes false.
        /// </summary>
        public string this[string columnName] {
            get {
                // Assumed valid until a rule below fails, so IsValid always reflects the latest
                // full evaluation.
                IsValid = true;
                string result = "Campo obbligatorio";
                string columnError = null;
                if (string.IsNullOrEmpty(Oggetto))
                {
                    IsValid = false;
                    if (columnName == "Oggetto")
                        columnError = result;
                }
                if (DataInizio == null)
                {
                    IsValid = false;
                    if (columnName == "DataInizio")
                        columnError = result;
                }
                if (DataFine == null)
                {
                    IsValid = false;
                    if (columnName == "DataFine")
                        columnError = result;
                }
                if (TipoRicorrenza != null && ScadenzaRicorrenze == null)
                {
                    IsValid = false;
                    if (columnName == "ScadenzaRicorrenze")
                        columnError = result;
                }
                // A nullable int compared with 0: null passes and only an explicit 0 fails. The
                // same holds for IdEliminato below.
                if (IdModificato == 0)
                {
                    IsValid = false;
                    if (columnName == "IdModificato")
                        columnError = result;
                }
                if (IdEliminato == 0)
                {
                    IsValid = false;
                    if (columnName == "IdEliminato")
                        columnError = result;
                }
                // A technician is required; a null Tecnico marks the object invalid and flags the
                // Tecnico column.
                if (this.Tecnico == null)
                {
                    IsValid = false;
                    if (columnName == "Tecnico")
                        columnError = result;
                }
                // Null tells the binding that the requested column has no error.
                return columnError;
            }
        }
    }
}
