/*
 * Flat bindable row carrying an id, a fiscal code, a name, a month, a qualification and three
 * amounts. Each setter stores its value and raises OnPropertyChanged with its own property name,
 * and nothing here is validated or derived.
 */
using Libreria;
namespace Aziende.Model
{
    public class ArretratiFondoResidualeStampa : ZENRELORModel
        {
        int idrapportolavoro;
        string codicefiscale;
        string ragionprinevane;
        /// <summary>
        /// Plain int with no range check, so any value, such as 0 or 13, is stored as given.
        /// </summary>
        int mese;
        string qualifica;
        /// <summary>
        /// The amounts are non-nullable decimals, so an unset amount reads as 0 rather than null.
        /// </summary>
        decimal imponibile;
        decimal importo;
        decimal importodipendente;

        public int IdRapportoLavoro
            {
            get { return idrapportolavoro; }
            set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); }
            }

        public string CodiceFiscale
            {
            get { return codicefiscale; }
            set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
            }

        /// <summary>
        /// The string passed to OnPropertyChanged is this exact spelling, RagionprineVane, so
        /// bindings must use it unchanged.
        /// </summary>
        public string RagionprineVane
            {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
            }

        public int Mese
            {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
            }

        public string Qualifica
            {
            get { return qualifica; }
            set { qualifica = value; OnPropertyChanged("Qualifica"); }
            }

        public decimal Imponibile
            {
            get { return imponibile; }
            set { imponibile = value; OnPropertyChanged("Imponibile"); }
            }

        public decimal Importo
            {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
            }

        public decimal ImportoDipendente
            {
            get { return importodipendente; }
            set { importodipendente = value; OnPropertyChanged("ImportoDipendente"); }
            }
        }
    }
