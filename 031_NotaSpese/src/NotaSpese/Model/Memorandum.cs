/*
 * Bindable memo and appointment record: each property setter stores its backing field and then
 * calls OnPropertyChanged with that property's own name. Text limits are declared through
 * LunghezzaMax attributes rather than checked here. Validation uses the IDataErrorInfo pattern.
 * The indexer answers for one column at a time, but on every call it recomputes the inherited
 * IsValid flag across all four required fields. Scheduling is described by a start and end date
 * and time, a whole-day switch, a recurrence code and nullable day switches, with Cliente and
 * Tecnico attached as objects next to the numeric ids.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace NotaSpese.Model
{
    public class Memorandum : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int? idtecnico;
        private string tipo;
        private string tipodestinatari;
        private string oggetto;
        private string corpo;
        private string allegati;
        private DateTime dataoraregistrazione;
        private bool? swconfermaunica;
        private string luogo;
        private DateTime? data;
        private TimeSpan? ora;
        private DateTime? datafine;
        private TimeSpan? orafine;
        private bool? swinteragiornata;
        private string tiporicorrenza;
        private bool? swlunedi;
        private bool? swmartedi;
        private bool? swmercoledi;
        private bool? swgiovedi;
        private bool? swvenerdi;
        private bool? swsabato;
        private bool? swdomenica;
        private bool? swtutti;
        private bool? swescludifestivi;
        private int? idanagrafica;
        private string provenienza;
        private int? idprovenienza;
        private Cliente cliente;
        private bool inserito;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int? IdTecnico { get => idtecnico; set { idtecnico = value; OnPropertyChanged("IdTecnico"); } }
        /// <summary>
        /// Tipo, TipoDestinatari and TipoRicorrenza are marked LunghezzaMax(1), so each holds a
        /// one-character code at most.
        /// </summary>
        [LunghezzaMax (1)]
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }
        [LunghezzaMax(1)]
        public string TipoDestinatari { get => tipodestinatari; set { tipodestinatari = value; OnPropertyChanged("TipoDestinatari"); } }
        [LunghezzaMax(255)]
        public string Oggetto { get => oggetto; set { oggetto = value; OnPropertyChanged("Oggetto"); } }
        [LunghezzaMax(999)]
        public string Corpo { get => corpo; set { corpo = value; OnPropertyChanged("Corpo"); } }
        [LunghezzaMax(999)]
        public string Allegati { get => allegati; set { allegati = value; OnPropertyChanged("Allegati"); } }
        /// <summary>
        /// Non-nullable, so an unset value is DateTime.MinValue, which the indexer treats as not
        /// filled in.
        /// </summary>
        public DateTime DataOraRegistrazione { get => dataoraregistrazione; set { dataoraregistrazione = value; OnPropertyChanged("DataOraRegistrazione"); } }
        /// <summary>
        /// The sw switches are bool?, so null is a third state kept apart from false.
        /// </summary>
        public bool? swConfermaUnica { get => swconfermaunica; set { swconfermaunica = value; OnPropertyChanged("swConfermaUnica"); } }
        [LunghezzaMax(255)]
        public string Luogo { get => luogo; set { luogo = value; OnPropertyChanged("Luogo"); } }
        /// <summary>
        /// Date and time are held separately for both start and end, and all four are nullable.
        /// </summary>
        public DateTime? Data { get => data; set { data = value; OnPropertyChanged("Data"); } }
        public TimeSpan? Ora { get => ora; set { ora = value; OnPropertyChanged("Ora"); } }
        public DateTime? DataFine { get => datafine; set { datafine = value; OnPropertyChanged("DataFine"); } }
        public TimeSpan? OraFine { get => orafine; set { orafine = value; OnPropertyChanged("OraFine"); } }
        public bool? swInteraGiornata { get => swinteragiornata; set { swinteragiornata = value; OnPropertyChanged("swInteraGiornata"); } }
        [LunghezzaMax(1)]
        public string TipoRicorrenza { get => tiporicorrenza; set { tiporicorrenza = value; OnPropertyChanged("TipoRicorrenza"); } }
        public bool? swLunedi { get => swlunedi; set { swlunedi = value; OnPropertyChanged("swLunedi"); } }
        public bool? swMartedi { get => swmartedi; set { swmartedi = value; OnPropertyChanged("swMartedi"); } }
        public bool? swMercoledi { get => swmercoledi; set { swmercoledi = value; OnPropertyChanged("swMercoledi"); } }
        public bool? swGiovedi { get => swgiovedi; set { swgiovedi = value; OnPropertyChanged("swGiovedi"); } }
        public bool? swVenerdi { get => swvenerdi; set { swvenerdi = value; OnPropertyChanged("swVenerdi"); } }
        public bool? swSabato { get => swsabato; set { swsabato = value; OnPropertyChanged("swSabato"); } }
        public bool? swDomenica { get => swdomenica; set { swdomenica = value; OnPropertyChanged("swDomenica"); } }
        public bool? swTutti { get => swtutti; set { swtutti = value; OnPropertyChanged("swTutti"); } }
        public bool? swEscludiFestivi { get => swescludifestivi; set { swescludifestivi = value; OnPropertyChanged("swEscludiFestivi"); } }
        public int? IdAnagrafica { get => idanagrafica; set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); } }
        [LunghezzaMax(10)]
        public string Provenienza { get => provenienza; set { provenienza = value; OnPropertyChanged("Provenienza"); } }
        public int? IdProvenienza { get => idprovenienza; set { idprovenienza = value; OnPropertyChanged("IdProvenienza"); } }

        /// <summary>
        /// Always null, so the only error messages come from the per-column indexer.
        /// </summary>
        public string Error => null;  // Error viene chiamata automaticamente dalla maschera

        /// <summary>
        /// Returns "Campo obbligatorio" only when the asked column is one of the four required
        /// fields and that field is empty. For any other column, or a filled field, it returns
        /// null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and then cleared by any empty required field, whatever column
                // was asked. For example, with Tipo empty, asking for "Oggetto" on a filled
                // Oggetto returns null but still leaves IsValid false.
                IsValid = true;
                string s = "Campo obbligatorio";
                string c = null;

                if (string.IsNullOrEmpty(Tipo)) { IsValid = false; if (columnName == "Tipo") c = s; }
                if (string.IsNullOrEmpty(TipoDestinatari)) { IsValid = false; if (columnName == "TipoDestinatari") c = s; }
                if (string.IsNullOrEmpty(Oggetto)) { IsValid = false; if (columnName == "Oggetto") c = s; }
                // The DateTime default counts as missing.
                if (DataOraRegistrazione == DateTime.MinValue) { IsValid = false; if (columnName == "DataOraRegistrazione") c = s; }
                return c;
            }
        }

        /// <summary>
        /// Unlike Cliente, setting Tecnico raises no change notification.
        /// </summary>
        public Tecnico Tecnico { get;  set; }
        public Cliente Cliente { get => cliente; set { cliente = value; OnPropertyChanged("Cliente"); } }
        public bool Inserito { get => inserito; set { inserito = value; OnPropertyChanged("Inserito"); } }

        /// <summary>
        /// Inserito is set through its setter, so even a new object raises one notification.
        /// DataOraRegistrazione stays at MinValue, so a new record fails validation until it is
        /// set.
        /// </summary>
        public Memorandum ()        // Nuovo 
        {
            Inserito = false;
        }


    }
}
