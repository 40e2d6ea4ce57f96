/*
 * Hosts the profile screen. The page creates the provider and the shared view model, starts the
 * model's user-control stack with the list view as its base, and shows that view in the grid. It
 * closes itself when the usage licence is empty or "0".
 */
using Libreria;
using Controlli;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Profili.Model;
using Profili.DataAccess;
using Profili.VVModel;

namespace Profili
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private ProfiliVVM model = null;
        public Page1()
        {
            this.InitializeComponent();


            ProfiliProvider provider = new ProfiliProvider();
            model = new ProfiliVVM(provider);

            UCProfiliVisualizza uv = new UCProfiliVisualizza(model);
            // The stack belongs to the view model; the editor is pushed on top of the list view
            // and popped when leaving it.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(uv);
            this.zenreLorGrid1.Children.Add(uv);


            if (string.IsNullOrEmpty(InfoGlobali.LicenzaUso) || InfoGlobali.LicenzaUso == "0")
            {
                MessageBox.Show("Manca licenza d'uso!");
                InfoGlobali.ChiudiPagina("Profili");
            }
        }
    }
}
