/*
 * Models a grouping header whose setters each store the value and raise OnPropertyChanged with the
 * property name, so bound controls refresh. The IDataErrorInfo indexer marks the object invalid
 * when Descrizione is empty. Before a save, the view model's AbilitaAggiornaCommand adds the
 * checks that compare this grouping with the other groupings.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace RaggruppamentoArticoli.Model
{
    /// <summary>
    /// Grouping header: description, colour, image, counter order and the default and quick-key
    /// flags, with bridator detail lines held outside the mapped columns.
    /// </summary>
    public class Raggruppamentoarticoli : ZENRELORModel, IDataErrorInfo
    {
        #region Colonne tabella
        int id;
        string descrizione;
        bool? swraggruppamentodefault;
        string immagine;
        bool? swraggruppamentotastirapidi;
        int? ordinevenditabanco;
        Tabelle colore;
        ObservableCollection<Raggruppamentoarticolidettaglio> listadettaglio;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        /// <summary>
        /// Marks Descrizione with a maximum length of 50.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        public bool? swRaggruppamentoDefault
        {
            get { return swraggruppamentodefault; }
            set { swraggruppamentodefault = value; OnPropertyChanged("swRaggruppamentoDefault"); }
        }
        [LunghezzaMax(999)]
        public string Immagine
        {
            get { return immagine; }
            set
            {
                immagine = value;
                OnPropertyChanged("Immagine");
            }
        }
        public bool? swRaggruppamentoTastiRapidi
        {
            get { return swraggruppamentotastirapidi; }
            set
            {
                swraggruppamentotastirapidi = value;
                OnPropertyChanged("swRaggruppamentoTastiRapidi");
            }
        }

        /// <summary>
        /// AbilitaAggiornaCommand treats null and 0 as no position; any other value must be unused
        /// by the other groupings and by every merchandise group.
        /// </summary>
        [CifreIntere(2)]
        public int? OrdineVenditaBanco
        {
            get { return ordinevenditabanco; }
            set
            {
                ordinevenditabanco = value;
                OnPropertyChanged("OrdineVenditaBanco");
            }
        }
        #endregion
        #region Non in mapping
        /// <summary>
        /// No object-level error is reported; validation is per column through the indexer.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed on each call from Descrizione alone, whatever column is
                // asked; the message is returned only when the column is Descrizione, so no other
                // column ever shows an error.
                IsValid = true;

                string errore = "Campo obbligatorio";
                string risp = null;

                if (string.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == "Descrizione") { risp = errore; } }



                return risp;
            }
        }
        /// <summary>
        /// Colour entry chosen from the view model's ListaColori; it sits in the region outside the
        /// mapped columns.
        /// </summary>
        public Tabelle Colore
        {
            get { return colore; }
            set {
                colore = value;
                OnPropertyChanged("Colore");
            }
        }
        /// <summary>
        /// LeggiDettaglio replaces this whole collection with the provider's lines for this Id, and
        /// the view model copies it into its own ListaDettaglio.
        /// </summary>
        public ObservableCollection<Raggruppamentoarticolidettaglio> ListaDettaglio
        {
            get { return listadettaglio; }
            set {
                listadettaglio = value;
                OnPropertyChanged("ListaDettaglio");
            }
        }
        #endregion
    }
}
