/*
 * Builds the page's content: creates a data provider and an EtichetteVVM over it, then creates the
 * UCEtichette control on that model, puts it as the first entry of the model's control stack, and
 * shows it in the page grid.
 */
using System.Collections.Generic;
using Controlli;
using Etichette.DataAccess;
using Etichette.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using Etichette;

namespace Etichette
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private EtichetteVVM model = null;

        public Page1()
        {
            InitializeComponent();

            EtichetteProvider p = new EtichetteProvider();
            model = new EtichetteVVM(p);
            UCEtichette uc = new UCEtichette(model);
            // The stack must exist before the push below; 20 is only its starting capacity, and it
            // grows past it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);

        }
    }
}
