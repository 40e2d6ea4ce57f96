/*
 * Shows the occupied rooms grouped by room type. The caller supplies the rows, and the window is
 * its own data context, so the XAML binds to Dati. Lista exposes the named list control so callers
 * can work with it directly.
 */
using System.Collections.ObjectModel;
using System.Windows;
using Tableau.Model;

namespace Tableau
{
    /// <summary>
    /// Logica di interazione per WpfDettagliTipologie.xaml
    /// </summary>
    public partial class WpfDettagliTipologie : Window
    {
        #region Properties
        ObservableCollection<DettaglioTipologia> dati;

        public Controlli.ListView Lista
        {
            get
            {
                return this.lista;
            }
        }

        public ObservableCollection<DettaglioTipologia> Dati
        {
            get
            {
                return this.dati;
            }

            set
            {
                this.dati = value;
            }
        }

        #endregion Properties

        #region Methods

        public WpfDettagliTipologie(ObservableCollection<DettaglioTipologia> dati)
        {
            this.InitializeComponent();
            this.Dati = dati;
            this.Title = "Dettaglio camere occupate per tipologia";
            // Dati is assigned before DataContext, so the first binding pass already sees the
            // rows. Setting Dati later raises no change notification.
            this.DataContext = this;
        }

        #endregion Methods
    }
}
