/*
 * Builds the page's content: it creates a data provider, wraps it in a GestioneCopieVVM, then
 * creates a UCGestioneCopie bound to that same model, records it as the model's current control
 * and adds it to the grid.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneCopie.DataAccess;
using GestioneCopie.VVModel;
using Libreria;
using GestioneCopie.Model;

namespace GestioneCopie
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>

    public partial class Page1 : Page
    {
        GestioneCopieVVM model = null;

        public Page1()
        {
            this.InitializeComponent();
            var provider = new GestioneCopie.DataAccess.GestioneCopieProvider();
            this.model = new GestioneCopie.VVModel.GestioneCopieVVM(provider);

            var uc = new UCGestioneCopie(this.model);
            model.UCCorrente = uc;
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
