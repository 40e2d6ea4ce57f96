/*
 * Builds the data provider, the shared view model and the list screen. It then puts the list
 * screen first on the model's UserControl stack and into the page grid.
 */
using System.Windows.Controls;

namespace SettoriAttivita
{
    using DataAccess;
    using VVModel;

    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private SettoriAttivitaVVM model = null;

        public Page1()
        {
            this.InitializeComponent();

            SettoriAttivitaProvider dbprovider = new SettoriAttivitaProvider();
            model = new SettoriAttivitaVVM(dbprovider);

            UCSettoriAttivita uc = new UCSettoriAttivita(model);
            // The stack starts with room for 20 controls and grows past that if needed.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            this.zenrelorGrid1.Children.Add(uc);
        }
    }
}
