/*
 * Pairs an employee entry, Id and Dipendente, with a Selezionato flag and a RichiestaCIGO value in
 * DatiCIGO.
 */
using Libreria;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// A selectable employee entry that also carries bridator DatiCIGO data.
    /// </summary>
    public class RichiestaCig : ZENRELORModel
    {
        private int id;
        private string dipendente;
        private bool selezionato;
        private RichiestaCIGO daticigo;

        public int Id 
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Dipendente 
        {
            get => dipendente;
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }


        public bool Selezionato 
        {
            get => selezionato;
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }


        /// <summary>
        /// The setter keeps the RichiestaCIGO reference as given, and the field starts null, so
        /// Selezionato can be true while DatiCIGO is still null.
        /// </summary>
        public RichiestaCIGO DatiCIGO 
        {
            get => daticigo;
            set
            {
                daticigo = value;
                OnPropertyChanged("DatiCIGO");
            }
        }
    }
}
