/*
 * Bindable entry pairing a selected Presenzecodici with an optional decimal Valore and a
 * Presenzecodici collection.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace Presenze.Model
{
    public class PresenzeGestioneCodici : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private Presenzecodici codicepresenza;
        public Presenzecodici CodicePresenza
        {
            get { return codicepresenza; }
            set { codicepresenza = value; OnPropertyChanged(nameof(CodicePresenza)); }
        }

        /// <summary>
        /// Computed on each read. It is null when no code is set, otherwise the code's Id; for
        /// example, a code with Id 7 gives 7. Setting CodicePresenza notifies only CodicePresenza,
        /// not this property.
        /// </summary>
        public int? IdCodicePresenza => CodicePresenza?.Id;

        private decimal? valore;
        public decimal? Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged(nameof(Valore)); }
        }

        private ObservableCollection<Presenzecodici> codicipresenze;
        public ObservableCollection<Presenzecodici> CodiciPresenze
        {
            get { return codicipresenze; }
            set { codicipresenze = value; OnPropertyChanged(nameof(CodiciPresenze)); }
        }
    }
}
