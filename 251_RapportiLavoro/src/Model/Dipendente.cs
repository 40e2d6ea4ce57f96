/*
 * Pairs a GestioneAnagrafica.Model.Anagrafica in DatiAnagrafici with a collection of
 * Rapportilavoro records, as a bindable model. ToString returns the text of the anagrafica data.
 */
using Libreria;
using System.Collections.ObjectModel;
using static Libreria.clsStringhe;

namespace RapportiLavoro.Model
{
    public class Dipendente : ZENRELORModel
    {
        private GestioneAnagrafica.Model.Anagrafica dipendente;
        public GestioneAnagrafica.Model.Anagrafica DatiAnagrafici
        {
            get { return dipendente; }
            set { dipendente = value; OnPropertyChanged(nameof(Dipendente)); }
        }


        ObservableCollection<Model.Rapportilavoro> rapportilavoro;
        public ObservableCollection<Model.Rapportilavoro> RapportiLavoro
        {
            get { return rapportilavoro; }
            set { rapportilavoro = value; OnPropertyChanged(nameof(RapportiLavoro)); }
        }

        /// <summary>
        /// Needs DatiAnagrafici to be set, because with it null this call throws
        /// NullReferenceException.
        /// </summary>
        public override string ToString()
        {
            return DatiAnagrafici.ToString();
        }
    }
}
