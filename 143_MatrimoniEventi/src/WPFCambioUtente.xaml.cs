/*
 * Dialog that lets the user pick a user code from cmbutenti, bound to the view model. Its own
 * ShowDialog hides Window.ShowDialog and returns the chosen code, or null when the dialog is
 * cancelled or closed any other way.
 */
using System.Windows;
using System.Windows.Controls;
using MatrimoniEventi.VVModel;

namespace MatrimoniEventi
{
    /// <summary>
    /// Logica di interazione per WPFCambioUtente.xaml
    /// </summary>
    public partial class WPFCambioUtente : Window
    {
        MatrimoniEventiVVM model;
        string codiceutente;

        public WPFCambioUtente(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext =model;
        }
        public string ShowDialog()
        {
            base.ShowDialog();
            return codiceutente;
        }
        private void Conferma(object sender, RoutedEventArgs e)
        {
            // Confirming with nothing selected keeps the dialog open.
            if (cmbutenti.SelectedItem == null)
                return;
            // The as cast gives null when SelectedValue is not a string, and the caller treats
            // that as a cancel.
            codiceutente = cmbutenti.SelectedValue as string;
            this.Close();
        }

        private void Annulla(object sender, RoutedEventArgs e)
        {
            codiceutente = null;
            this.Close();

        }
    }
}
