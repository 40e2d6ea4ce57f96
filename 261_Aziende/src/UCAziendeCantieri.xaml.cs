/*
 * Edit form for a site record, bound to the shared AziendeVVM. On load it hides the model's panel
 * and puts focus on txtCodice. When the municipality box loses focus, its text is copied into
 * AziendaCorrenteCantiere.Comune.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.VVModel;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeCantieri.xaml
    /// </summary>
    public partial class UCAziendeCantieri : UserControl
    {
        AziendeVVM model = null;
        public UCAziendeCantieri()
        {
            this.InitializeComponent();
        }

        public UCAziendeCantieri(AziendeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Hidden;
            txtCodice.Focus();
        }

        private void txtComuneCantiere_LostFocus(object sender, RoutedEventArgs e)
        {
            // The cast assumes the handler is wired only to a Controlli.TextBox.
            Controlli.TextBox txt = (Controlli.TextBox)sender;
            // An empty box stores null, not an empty string. For example, clearing the text sets
            // Comune to null, while "Roma" is stored as is.
            if (string.IsNullOrEmpty(txt.Text.ToString()))
                model.AziendaCantiereCorrente.Comune = null;
            else
                model.AziendaCantiereCorrente.Comune = txt.Text.ToString();
        }
    }

}
