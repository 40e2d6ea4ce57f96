/*
 * Bindable row keyed by Id, IdRapportiLavoro and Data, with a Giorno label, decimal Valore and
 * ValoreAppoggio, optional IdCedolini and IdCommesse links, and a PresenzeGestioneCodici
 * collection. Most setters store the value and then call the inherited OnPropertyChanged, but
 * TipoPresenze and swIsEnabledOrdinarie do not.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace Presenze.Model
{
    public class Presenze : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }
        private int idrapportilavoro;
        public int IdRapportiLavoro
        {
            get { return idrapportilavoro; }
            set { idrapportilavoro = value; OnPropertyChanged(nameof(IdRapportiLavoro)); }
        }
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; OnPropertyChanged(nameof(Data)); }
        }
        /// <summary>
        /// Giorno is a separate string, not derived from Data, so setting Data leaves it unchanged.
        /// </summary>
        private string giorno;
        public string Giorno
        {
            get { return giorno; }
            set { giorno = value; OnPropertyChanged(nameof(Giorno)); }
        }
        private decimal valore;
        /// <summary>
        /// The CifreIntere(2) and CifreDecimali(2) attributes are on Valore only, and the setter
        /// itself accepts any decimal.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged(nameof(Valore)); }
        }
        private decimal valoreappoggio;
        public decimal ValoreAppoggio
        {
            get { return valoreappoggio; }
            set { valoreappoggio = value; OnPropertyChanged(nameof(ValoreAppoggio)); }
        }
        private int? idcedolini;
        public int? IdCedolini
        {
            get { return idcedolini; }
            set { idcedolini = value; OnPropertyChanged(nameof(IdCedolini)); }
        }
        private int? idcommesse;
        public int? IdCommesse
        {
            get { return idcommesse; }
            set { idcommesse = value; OnPropertyChanged(nameof(IdCommesse)); }
        }
        /// <summary>
        /// Replacing the collection notifies through OnPropertyChanged. Adding or removing items
        /// raises the collection's own CollectionChanged event instead.
        /// </summary>
        private ObservableCollection<PresenzeGestioneCodici> presenzegestionecodici;
        public ObservableCollection<PresenzeGestioneCodici> PresenzeGestioneCodici
        {
            get { return presenzegestionecodici; }
            set { presenzegestionecodici = value; OnPropertyChanged(nameof(PresenzeGestioneCodici)); }
        }
        /// <summary>
        /// This setter calls no OnPropertyChanged, so a new value is not announced through the base
        /// class. The same holds for swIsEnabledOrdinarie below.
        /// </summary>
        private byte? tipopresenze;
        public byte? TipoPresenze
        {
            get { return tipopresenze; }
            set { tipopresenze = value; }
        }
        private bool swisenabledordinarie;
        public bool swIsEnabledOrdinarie
        {
            get { return swisenabledordinarie; }
            set { swisenabledordinarie = value; }
        }
    }
}
