namespace DichiarazioniAnnuali.Anno2017
{
    using DichiarazioniAnnuali.Model;
    using DichiarazioniAnnuali.VVModel;
    using Microsoft.EntityFrameworkCore;
    using System.Windows;
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {

        /// <summary>
        /// Model
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        /// <summary>
        /// To focus
        /// </summary>
        public Controlli.TextBox ToFocus
        {
            get { return this.tofocus; }
        }

        /// <summary>
        /// Costruttore di base
        /// </summary>
        /// <param name="model"></param>
        public UCQuadroSX(DichiarazioniAnnualiVVM model)
        {
        }

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCQuadroSX()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Recomputes the SX totals in the shared view model on request.
        /// </summary>
        private void ricalcolatotali(object sender, RoutedEventArgs e)
        {
            model.RicalcolaTotaliSX();
        }

        /// <summary>
        /// Unlike the other sections, selection alone, not a double click, makes the row current
        /// and sets the shared edit flag.
        /// </summary>
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ListView l = sender as Controlli.ListView;
            model.RigoSXCorrente = l.SelectedItem as Dettagliosx;
            model.ModificaST = true;
        }
    }
}
