/*
 * Bindable row pairing a Rigo number and description with a voce code and description, an optional
 * CodiceContratto and a Nota.
 */
using Libreria;

namespace Contratti.Model
{
    public class RiordinoProspetti : Libreria.ZENRELORModel
    {
        private int rigo;
        private string descrizionerigo;
        private int? codicecontratto;
        private int codicevoce;
        private string descrizionevoce;
        private string nota;

        public int Rigo { get { return rigo; } set { rigo = value; OnPropertyChanged("Rigo"); } }
        public string DescrizioneRigo { get { return descrizionerigo; } set { descrizionerigo = value; OnPropertyChanged("DescrizioneRigo"); } }
        /// <summary>
        /// Nullable, so a row can exist without a contract code.
        /// </summary>
        public int? CodiceContratto { get { return codicecontratto; } set { codicecontratto = value; OnPropertyChanged("CodiceContratto"); } }
        public int CodiceVoce { get { return codicevoce; } set { codicevoce = value; OnPropertyChanged("CodiceVoce"); } }
        public string DescrizioneVoce { get { return descrizionevoce; } set { descrizionevoce = value; OnPropertyChanged("DescrizioneVoce"); } }
        public string Nota { get { return nota; } set { nota = value; OnPropertyChanged("Nota"); } }
        /// <summary>
        /// Auto-property with no OnPropertyChanged call, so assigning Voce is not announced to
        /// bound views, unlike every other member here.
        /// </summary>
        public Vocipaga Voce { get; set; }

    }
}
