using System;
using System.Collections.ObjectModel;




namespace QuadraIvaCassa.Model
{
    /// <summary>
    /// Accounting activity of the company, with bridator yearly settings gathered in ListaEsercizi; an
    /// instance with Id 0 stands for all activities.
    /// </summary>
    public class Aziendeattivita:Libreria.ZENRELORModel
    {
        public Int32 Id { get; set; }

        public Byte Codice { get; set; }
        
        public String Descrizione { get; set; }
       
        public DateTime? DataInizioAttivita { get; set; }
        
        public DateTime? DataFineAttivita { get; set; }
      
        public String Atecofin2007 { get; set; }
      
        public String DescrizioneAttivita2007 { get; set; }

        public String Atecofin2025 { get; set; }

        public String DescrizioneAttivita2025 { get; set; }

        public Int32? IdSede { get; set; }

        public String Regione { get; set; }

        /// <summary>
        /// One entry per year of the activity, copied from the database; empty when the activity
        /// has no yearly rows.
        /// </summary>
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }

    }
}
