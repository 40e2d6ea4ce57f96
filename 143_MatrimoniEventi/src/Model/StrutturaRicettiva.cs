/*
 * Describes an accommodation facility: an id, a description, integer codes for company and
 * activity, and a string for the receipt printing type. Every setter writes its backing field and
 * then raises a property-changed notification named after the property, so bound views stay in
 * step.
 */
namespace MatrimoniEventi.Model
{
    public class StrutturaRicettiva:Libreria.ZENRELORModel
    {
        private int id;
        private string descrizione;
        private int codiceazienda;
        private int codiceattivita;

        private string tipostampacorrispettivi;


        public int Id
        { 
            get
            {
                return id; 
            }
            set
            {   id = value;
                OnPropertyChanged("Id");
            }
        }
        
        public string Descrizione 
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        
        }
        
        /// <summary>
        /// Integer codes default to 0 until assigned, and being non-nullable, an unset code cannot
        /// be told apart from a real 0.
        /// </summary>
        public int CodiceAzienda 
        {
            get
            {
                return codiceazienda;
            }
            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }
        
        public int CodiceAttivita 
        {
            get
            {
                return codiceattivita;
            }
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }
        
        /// <summary>
        /// Free text; no check on its value is made here.
        /// </summary>
        public string TipoStampaCorrispettivi 
        {
            get
            {
                return tipostampacorrispettivi;
            }
            set
            {
                tipostampacorrispettivi = value;
                OnPropertyChanged("TipoStampaCorrispettivi");
            }
        
        
        }
        
        

        

        
    }
}
