/*
 * Builds the page's view model over a new GestioneTabelleProvider and creates the main table
 * control bound to it. It then puts that control first in the view model's control stack and shows
 * it in zenrelorGrid1.
 */
using GestioneTabelle.DataAccess;
using GestioneTabelle.Model;
using GestioneTabelle.VVModel;
using System.Windows.Controls;


namespace GestioneTabelle
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        readonly GestioneTabelleVVM model = null;

        public Page1()
        {
            InitializeComponent();

            //Inizializzo la connessione al DB
            GestioneTabelleProvider GestioneTabelle = new();

            // inizializzo il ViewModel
            model = new GestioneTabelleVVM(GestioneTabelle);
            UCGestioneTabelle uCGestioneTabelle = new(model);
            // Capacity 20 is only the stack's starting size; Stack<T> grows past it.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uCGestioneTabelle);
            zenrelorGrid1.Children.Add(uCGestioneTabelle);
        }
    }
}
