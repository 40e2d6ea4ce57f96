/*
 * Represents a guest row in a selectable list: Selezionato marks the row, Id and IdComponente
 * identify it, and Camera and NomeOspite label it for display. Each setter stores the value and
 * then raises a notification under the exact property name, so a binding keyed on that name
 * refreshes.
 */
using Libreria;

namespace Conto.Model
{
    public class OspitiParcheggio : ZENRELORModel
    {
        bool selezionato;
        int id;
        int idcomponente;
        string camera;
        string nomeospite;
        /// <summary>
        /// Nullable, so a guest with no total loaded reads null, which is distinct from a total of
        /// zero.
        /// </summary>
        decimal? totaleaddebiti;

        public bool Selezionato 
        {
            get 
            {
                return selezionato;
            }

            set 
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        public int Id 
        {
            get 
            {
                return id;
            }

            set 
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdComponente 
        {
            get 
            {
                return idcomponente;
            }

            set 
            {
                idcomponente = value;
                OnPropertyChanged("IdComponente");
            }
        }

        public string Camera 
        {
            get 
            {
                return camera;
            }

            set 
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        public string NomeOspite 
        {
            get 
            {
                return nomeospite;
            }

            set 
            {
                nomeospite = value;
                OnPropertyChanged("NomeOspite");
            }
        }

        /// <summary>
        /// The setter stores the value as given and does no rounding or summing; the total is
        /// computed elsewhere and assigned here.
        /// </summary>
        public decimal? TotaleAddebiti 
        {
            get 
            {
                return totaleaddebiti;
            }

            set 
            {
                totaleaddebiti = value;
                OnPropertyChanged("TotaleAddebiti");
            }
        }
    }
}
