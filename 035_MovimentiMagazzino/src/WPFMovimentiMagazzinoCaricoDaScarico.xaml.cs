/*
 * Modal window bound to a shared MovimentiMagazzinoVVM. Its confirm button runs the model's
 * EvasioneDaScarico and then reports completion, and only the exit button closes it.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;
using static Libreria.Enumerators;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoCaricoDaScarico.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoCaricoDaScarico : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoCaricoDaScarico()
        {
        }

        public WPFMovimentiMagazzinoCaricoDaScarico(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void BtnConferma_Click(object sender, RoutedEventArgs e)
        {
            // The window stays open after confirming, so the button can be pressed again. The
            // message box appears only once EvasioneDaScarico has returned, and it takes its
            // caption from Libreria.InfoGlobali.TitoloMessaggio.
            model.EvasioneDaScarico();
            MessageBox.Show("Fine generazione passaggio", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}
