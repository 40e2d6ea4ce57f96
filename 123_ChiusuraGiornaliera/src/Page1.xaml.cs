/*
 * Assembles the daily-closing page by creating a data provider, wrapping it in one view-model, and
 * showing a closing control built on that view-model in the page's grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using ChiusuraGiornaliera.VVModel;
using ChiusuraGiornaliera.DataAccess;

namespace ChiusuraGiornaliera
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        ChiusuraGiornalieraVVM model = null;
        public Page1()
        {
            InitializeComponent();

            ChiusuraGiornalieraProvider chiusuraProvider = new ChiusuraGiornalieraProvider();

            model = new ChiusuraGiornalieraVVM(chiusuraProvider);

            var frm = new UCChiusuraGiornaliera(model);
            // The 20 is only an initial capacity, since a Stack grows past it.
            model.ListaUC = new Stack<UserControl>(20);
            
            model.ListaUC.Push(frm);
            zenrelorGrid1.Children.Add(frm);
        }
    }
}
