/*
 * Modal picker for the departments to merge, bound to the shared view model's
 * ListaRepartiAccorpabili. OK just closes and keeps the ticks. Annulla clears every Selezionato
 * flag first, so RepartiVVM.Accorpa finds nothing selected and stops without merging.
 */
using Reparti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Reparti
{
    /// <summary>
    /// Logica di interazione per WPFRepartiAccorpa.xaml
    /// </summary>
    public partial class WPFRepartiAccorpa : Window
    {
        private RepartiVVM model;

        public WPFRepartiAccorpa(RepartiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            foreach (var x in model.ListaRepartiAccorpabili)
                x.Selezionato = false;
            Close();
        }
    }
}
