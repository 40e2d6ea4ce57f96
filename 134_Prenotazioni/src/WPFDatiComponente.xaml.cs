/*
 * A dialog for extra data on the current component, bound to the shared view-model, so edits apply
 * directly to ComponenteCorrente. The tax, presence and residence-code fields stay disabled until
 * the password dialog returns a positive result. The title shows the component's Id.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Prenotazioni.VVModel;
using Prenotazioni.DataAccess;
using Libreria;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFDatiComponente.xaml
    /// </summary>
    /// 

    public partial class WPFDatiComponente : Window
    {
        #region Properties
        PrenotazioniVVM model;
        #endregion

        #region InputParam
        #endregion

        #region OutputParam

        #endregion

        public WPFDatiComponente(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // DialogResult is always true on exit, because changes have already gone through the
            // bindings.
            DialogResult = true;
            this.Close();


        }

        private void btnAbilita_Click(object sender, MouseButtonEventArgs e)
        {
            GestioneAnagrafica.WPFInputPassword w = new GestioneAnagrafica.WPFInputPassword("", "");
            w.ShowDialog();

            // A null or false result, meaning cancelled or rejected, leaves the fields locked.
            if (w.DialogResult == null || w.DialogResult == false)
                return;

            txtTassa.IsEnabled = true;
            cbPresenza.IsEnabled = true;
            txtCodiceResidenzaIstat.IsEnabled = true;

        
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Assumes ComponenteCorrente is set when the window loads, for example "(Id:15)".
            this.Title = "Altri dati componente (Id:" + model.ComponenteCorrente.Id + ")";
        }
    }
}
