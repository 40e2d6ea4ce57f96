#nullable disable

using System.Collections.ObjectModel;
using Libreria;

namespace Formulario.Model
{
    /// <summary>
    /// A named filter. It groups the bookmarks and the table names it applies to.
    /// </summary>
    public class Segnalibrifiltri : ZENRELORModel
    {
        private int id;

        private string descrizione;

        private ObservableCollection<Segnalibrifiltritabelle> segnalibrifiltritabelle;

        private ObservableCollection<Segnalibri> segnalibri;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        /// <summary>
        /// Both collections start as null, so callers must assign them before adding items.
        /// Replacing a collection notifies the view, but changes to bridator items go only through
        /// ObservableCollection events.
        /// </summary>
        public ObservableCollection<Segnalibrifiltritabelle> SegnalibriFiltriTabelle { get => segnalibrifiltritabelle; set { segnalibrifiltritabelle = value; OnPropertyChanged("SegnalibriFiltriTabelle"); } }

        public ObservableCollection<Segnalibri> Segnalibri { get => segnalibri; set { segnalibri = value; OnPropertyChanged("Segnalibri"); } }

    }
}
