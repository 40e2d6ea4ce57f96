/*
 * Builds one shared view model over a new data provider, then creates the first user control on
 * that model, records it on the model's control stack and shows it in the page grid.
 */
using System.Windows;
using System.Windows.Controls;
using System.Collections.Generic;

using Controlli;
using Libreria;
using Main;
using GestioneAnagrafica;

using ScontiFornitore.VVModel;
using ScontiFornitore.DataAccess;

namespace ScontiFornitore
{
    /// <summary>
    /// La pagina wpf di ScontiFornitore
    /// </summary>
    public partial class Page1 : Page
    {
        ScontiFornitoreVVM model = null;

        public Page1()
        {
            InitializeComponent();

            ScontiFornitoreProvider provider = new ScontiFornitoreProvider();
            model = new ScontiFornitoreVVM(provider);

            UCScontiFornitore ucFornitore = new UCScontiFornitore(model);

            // The stack starts with an initial capacity of 20, and this first control sits at its
            // bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucFornitore);
            zenrelorGrid1.Children.Add(ucFornitore);
        }
    }
}
