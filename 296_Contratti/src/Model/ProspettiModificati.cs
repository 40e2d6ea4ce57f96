/*
 * Bindable record naming an azienda by IdAzienda and CodiceAzienda with its RagionprineVane text
 * and an Anno and Mese pair; every setter raises OnPropertyChanged.
 */
using Libreria;

namespace Contratti.Model
{
    public class ProspettiModificati : Libreria.ZENRELORModel
    {
        private int idazienda;
        private int codiceazienda;
        private string ragionprinevane;
        private int anno;
        private int mese;

        public int IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        public int CodiceAzienda { get { return codiceazienda; } set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); } }
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }
        public int Anno { get { return anno; } set { anno = value; OnPropertyChanged("Anno"); } }
        /// <summary>
        /// Plain int with no range check, so values outside 1 to 12 are stored unchanged.
        /// </summary>
        public int Mese { get { return mese; } set { mese = value; OnPropertyChanged("Mese"); } }

    }
}
