/*
 * A window listing the clients and suppliers that can be merged, bound to the shared view-model.
 * OK closes it and keeps whatever items the user ticked. Annulla first clears Selezionato on every
 * ticked item, then closes. No DialogResult is set, so the caller tells the outcome only from the
 * Selezionato flags.
 */
using ClientiFornitori.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per WPFClientiFornitoriAccorpa.xaml
    /// </summary>
    public partial class WPFClientiFornitoriAccorpa : Window
    {
        // -------------------------------------------
        // VARIABILI
        // -------------------------------------------
        private ClientiFornitoriVVM model;

        // -------------------------------------------
        // PROPERTIES
        // -------------------------------------------

        // -------------------------------------------
        // COSTRUTTORI
        // -------------------------------------------
        public WPFClientiFornitoriAccorpa(ClientiFornitoriVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

            // The window is centred over its Owner, which the caller sets.
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        // -------------------------------------------
        // METODI
        // -------------------------------------------

        // -------------------------------------------
        // EVENTI
        // -------------------------------------------
        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // The items belong to the view-model's list, so clearing them here resets the shared
            // selection. For example, with three ticked items, all three are false after
            // cancelling.
            foreach (Model.Clifor item in this.model.ListaClientiFornitoriAccorpabili.Where(x => x.Selezionato))
                item.Selezionato = false;

            this.Close();
        }
    }
}
