/*
 * Modal dialog for editing the calculation parameters, bound to the same view model as the caller.
 * OK and Annulla only set the dialog result the caller reads after ShowDialog returns.
 */
using System.Windows;
using System.Windows.Controls;

using WelteFen.RenvaVio.Main;
using FormattazioneValori;


using System.IO.IsolatedStorage;
using Libreria;
using DataAccess;
using CostoLavoro.VVModel;
using System.Windows.Markup;
using Controlli;
using CostoLavoro.Model;

namespace CostoLavoro
{
    /// <summary>
    /// Interaction logic for WPFCostoLavoroParametri.xaml
    /// </summary>
    public partial class WPFCostoLavoroParametri : Window
    {
        CostoLavoroVVM model;

        public WPFCostoLavoroParametri(CostoLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // In WPF, setting DialogResult throws InvalidOperationException unless the window was
            // opened with ShowDialog, so this dialog must be shown modally.
            this.DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
            return;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Puts the cursor in the IRAP field so the user can type at once.
            txtIrap.Focus();
        }
    }
} //fine Namespace
