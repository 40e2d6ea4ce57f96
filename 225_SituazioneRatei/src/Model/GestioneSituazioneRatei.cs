/*
 * Holds the parameters that the view model passes to the provider's queries: the company, the
 * month and year, whether closed relationships are included, and the print order. Each setter
 * stores the value and raises a change notification named after its property, so bound controls
 * refresh.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;

namespace SituazioneRatei.Model
{
    public class GestioneSituazioneRatei : ZENRELORModel
    {
        Aziende azienda;
        int mesecorrente;
        int annocorrente;
        /// <summary>
        /// Starts false; the view model sets it to false again at construction, so closed
        /// relationships are left out until the user changes it.
        /// </summary>
        bool swancherapportichiusi;
        /// <summary>
        /// Holds one entry of the view model's two-item order list; the view model picks the first
        /// one, code "A", as the default.
        /// </summary>
        Tabelle ordinestampa;

        /// <summary>
        /// The view model compares this by reference with bridator current company to decide when to
        /// refresh the global company.
        /// </summary>
        public Aziende Azienda
        {
            get
            {
                return azienda;
            }
            set
            {
                // No equality check is made, so assigning the same object still raises the
                // notification.
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }

        public int MeseCorrente
        {
            get
            {
                return mesecorrente;
            }

            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }

            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        public bool swAncheRapportiChiusi
        {
            get
            {
                return swancherapportichiusi;
            }

            set
            {
                swancherapportichiusi = value;
                OnPropertyChanged("swAncheRapportiChiusi");
            }
        }

        public Tabelle OrdineStampa
        {
            get
            {
                return ordinestampa;
            }

            set
            {
                ordinestampa = value;
                OnPropertyChanged("OrdineStampa");
            }
        }
    }
}
