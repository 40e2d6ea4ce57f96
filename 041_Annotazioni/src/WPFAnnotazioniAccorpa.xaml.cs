/*
 * Modal window where the user picks notes to merge into the current one. It binds to the shared
 * view model, so ticks go straight into ListaAnnotazioniAccorpabili, which Accorpa reads after
 * ShowDialog returns.
 */
using Annotazioni.Model;
using Annotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Annotazioni
{
    /// <summary>
    /// Logica di interazione per WPFAnnotazioniAccorpa.xaml
    /// </summary>
    public partial class WPFAnnotazioniAccorpa : Window
    {
        private AnnotazioniVVM model;

        public WPFAnnotazioniAccorpa(AnnotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            //Posizione finestra
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        /// <summary>
        /// Keeps the ticks, so Accorpa goes on to ask for confirmation.
        /// </summary>
        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Clearing every tick makes Accorpa find no selection and stop without merging.
            foreach (AnnotazioniAccorpabili aa in model.ListaAnnotazioniAccorpabili)
                aa.Selezionato = false;
            Close();
        }
    }
}
