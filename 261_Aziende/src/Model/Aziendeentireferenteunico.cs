/*
 * Links one Aziendeenti, by its integer id, to a Cida value and a CodiceFiscale string. Each
 * setter writes its field and then calls the inherited OnPropertyChanged with the property name.
 */
using Libreria;
using System.ComponentModel.DataAnnotations;

namespace Aziende.Model
{
    public class Aziendeentireferenteunico : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// The link is held as a bare int, not as an object, and is non-nullable, so an unassigned
        /// record points at id 0.
        /// </summary>
        private int idaziendeenti;
        public int IdAziendeEnti
        {
            get { return idaziendeenti; }
            set { idaziendeenti = value; OnPropertyChanged("IdAziendeEnti"); }
        }

        /// <summary>
        /// Non-nullable and tagged CifreIntere(11). A new object reads 0 rather than null.
        /// </summary>
        private int cida;
        [CifreIntere(11)]
        public int Cida
        {
            get { return cida;}
            set { cida = value; OnPropertyChanged("Cida"); }
        }

        private string codicefiscale;
        [LunghezzaMax(16)]
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
        }

    }
}
