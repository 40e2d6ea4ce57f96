/*
 * Holds one row of report data, filled by the provider's GetDatiStampa and handed as Dati to the
 * report. Each setter except Studio's stores the value and then raises OnPropertyChanged with the
 * property's own name, so bound controls refresh.
 */
using GestioneAnagrafica.Model;
using Libreria;

namespace OccupazioneArchivi.Model
{
    public class OccupazioneArchivi:ZENRELORModel
    {
        private string azienda;
        public string Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged("Azienda"); }
        }
        
        private int idattivita;
        public int IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }
        private string attivita;
        public string Attivita
        {
            get { return attivita; }
            set { attivita = value; OnPropertyChanged("Attivita"); }
        }
        /// <summary>
        /// Mese and NumeroCedolini are nullable, so a row may carry no month or no count.
        /// </summary>
        private int? mese;
        public int? Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }

        private int? numerocedolini;
        public int? NumeroCedolini
        {
            get { return numerocedolini; }
            set { numerocedolini = value; OnPropertyChanged("NumeroCedolini"); }
        }
        /// <summary>
        /// Studio is an auto-property, so unlike the others a change to it raises no notification.
        /// </summary>
        public int? Studio { get; set; }
    }
}
