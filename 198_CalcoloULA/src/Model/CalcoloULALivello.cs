/*
 * Holds one row of the yearly report by insurance qualification and level, as
 * CalcoloULAProvider.GetDatiLivello returns it for the CalcoloULALivello.rdlc layout; each setter
 * stores its field and calls OnPropertyChanged with the property's name.
 */
using Libreria;

namespace CalcoloULA.Model
{
    public class CalcoloULALivello : ZENRELORModel
    {
        string qualificaassicurativa;
        public string QualificaAssicurativa { get { return qualificaassicurativa; } set { qualificaassicurativa = value; OnPropertyChanged("QualificaAssicurativa"); } }

        string descrizionequalifica;
        public string DescrizioneQualifica { get { return descrizionequalifica; } set { descrizionequalifica = value; OnPropertyChanged("DescrizioneQualifica"); } }

        int idlivello;
        public int IdLivello { get { return idlivello; } set { idlivello = value; OnPropertyChanged("IdLivello"); } }

        string codicelivello;
        public string CodiceLivello { get { return codicelivello; } set { codicelivello = value; OnPropertyChanged("CodiceLivello"); } }

        /// <summary>
        /// Valore and Giorni come from the provider already computed; nothing here derives them.
        /// </summary>
        decimal valore;
        public decimal Valore { get { return valore; } set { valore = value; OnPropertyChanged("Valore"); } }

        int giorni;
        public int Giorni { get { return giorni; } set { giorni = value; OnPropertyChanged("Giorni"); } }
    }
}
