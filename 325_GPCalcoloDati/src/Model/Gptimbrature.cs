using Libreria;

namespace GPCalcoloDati.Model
{
    /// <summary>
    /// One badge clock-in; each setter raises OnPropertyChanged with a name that must match the
    /// property name exactly.
    /// </summary>
    public class Gptimbrature : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// chiave
        /// </summary>
        public int Id
        {
            get { return id; }
            // Uses a literal string instead of nameof, so renaming the property without updating
            // the string silently breaks bindings.
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string ragionprinevanedipendente;
        /// <summary>
        /// solo valore informativo
        /// </summary>
        public string RagionprineVaneDipendente
        {
            get { return ragionprinevanedipendente; }
            set { ragionprinevanedipendente = value; OnPropertyChanged("RagionprineVaneDipendente"); }
        }

        /// <summary>
        /// Int16 limits company ids to 32767.
        /// </summary>
        private System.Int16 idazienda;
        /// <summary>
        /// Chiave
        /// </summary>
        public System.Int16 IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        private int badge;
        /// <summary>
        /// Chiave
        /// </summary>
        public int Badge
        {
            get { return badge; }
            set { badge = value; OnPropertyChanged("Badge"); }
        }

        private System.DateTime datatimbratura;
        /// <summary>
        /// Chiave
        /// </summary>
        public System.DateTime DataTimbratura
        {
            // The calendar day of the punch; DataEffettiva, not this value, ties the punch to bridator
            // schedule day.
            get { return datatimbratura; }
            set { datatimbratura = value; OnPropertyChanged("DataTimbratura"); }
        }

        private System.TimeSpan oratimbratura;
        /// <summary>
        /// Chiave
        /// </summary>
        public System.TimeSpan OraTimbratura
        {
            // Time of day only; put it together with DataTimbratura to get the full instant.
            get { return oratimbratura; }
            set { oratimbratura = value; OnPropertyChanged("OraTimbratura"); }
        }

        private string verso;
        /// <summary>
        /// 1-Entrata Us cita
        /// </summary>
        [LunghezzaMax(1)]
        public string Verso
        {
            get { return verso; }
            set { verso = value; OnPropertyChanged("Verso"); }
        }

        private int terminale;
        /// <summary>
        /// Codice terminale su cui e' eseguista la timbratura
        /// </summary>
        [CifreIntere(4)]
        public int Terminale
        {
            get { return terminale; }
            set { terminale = value; OnPropertyChanged("Terminale"); }
        }

        private System.DateTime dataeffettiva;
        /// <summary>
        /// La data effettiva fa riferimento al codice orario
        /// -è uguale alla Data Timbratura se non è un orario notturno
        /// -è Data timbratura+ 1 se il codice orario è notturno
        /// </summary>
        public System.DateTime DataEffettiva
        {
            // Example: a night shift punch at 23:00 on the 5th has a DataEffettiva of the 6th.
            get { return dataeffettiva; }
            set { dataeffettiva = value; OnPropertyChanged("DataEffettiva"); }
        }
    }
}
