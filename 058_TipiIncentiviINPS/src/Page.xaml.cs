/*
 * Builds the screen: a provider feeds a new view model, whose navigation stack starts with the
 * list control, which is also placed in grid1.
 */
using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using TipiIncentiviINPS.DataAccess;
using TipiIncentiviINPS.VVModel;

namespace TipiIncentiviINPS {
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page {
        TipiIncentiviINPSVVM model = null;
        public Page1() {
            InitializeComponent();
            TipiIncentiviINPSProvider provider = new TipiIncentiviINPSProvider();
            model = new TipiIncentiviINPSVVM(provider);

            UCTipiIncentiviINPSVisualizza uc = new UCTipiIncentiviINPSVisualizza(model);
            // The stack must exist before the list control navigates; 20 is only its starting
            // capacity.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            grid1.Children.Add(uc);

        }
    }
}
