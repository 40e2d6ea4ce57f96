using Libreria;
using System.Collections.ObjectModel;

namespace Planning.Model
{
    /// <summary>
    /// A room type with bridator features; changes to Selezionata are announced so bound views refresh.
    /// </summary>
    public class Tipologierisorse : ZENRELORModel
    {
        public int Id { get; set; }

        public string? Codice { get; set; }

        public string? Descrizione { get; set; }

        public int NumeroLetti { get; set; }

        /// <summary>
        /// Null when no features were loaded for this type, so callers must check before iterating.
        /// </summary>
        public ObservableCollection<Caratteristicherisorse>? Caratteristiche { get; set; }

        private bool selezionata;

        public bool Selezionata
        {
            get => selezionata;
            // Raises the change notice on every assignment, even when the value is unchanged.
            set
            {
                selezionata = value;
                OnPropertyChanged(nameof(Selezionata));
            }
        }

    }
}
