/*
 * Code-behind for the profile editor control, bound to the shared FondiPensioneVVM; saving and
 * deleting go through the model's profile commands, while these handlers only leave the page or
 * blank the profile.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using FondiPensione.VVModel;

namespace FondiPensione
{
    /// <summary>
    /// Interaction logic for UCFondiPensioneGestioneProfilo.xaml
    /// </summary>
    public partial class UCFondiPensioneGestioneProfilo : UserControl
    {
        FondiPensioneVVM model = null;
        public UCFondiPensioneGestioneProfilo()
        {
        }

        public UCFondiPensioneGestioneProfilo(FondiPensioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneProfilo();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // Replaces the edited profile with a blank one on the same page; no page is pushed.
            model.ProfiloCorrente = new Model.FondiPensioneProfili();
        }
    }
}
