/*
 * Dialog bound to the shared view model whose two buttons close it with DialogResult true or
 * false, so the caller of ShowDialog can tell OK from Annulla. It has no other logic.
 */
using AutorizzazioniCIG.VVModel;
using System.Windows;

namespace AutorizzazioniCIG
{
    public partial class WPFAutorizzazioniCIGEventiDividi : Window
    {
        AutorizzazioniCIGVVM model;

        public WPFAutorizzazioniCIGEventiDividi(AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }
    }
}
