/*
 * Builds the page by creating the data provider and the view model over it. It then makes the list
 * control the first entry of the view model's control stack and puts it into zenrelorGrid1.
 */
using Causalicontabili.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Causalicontabili.DataAccess;

namespace Causalicontabili
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CausalicontabiliVVM model = null;
        public Page1()
        {
            InitializeComponent();
            CausalicontabiliProvider prov = new CausalicontabiliProvider();
            model = new CausalicontabiliVVM(prov);
            UCCausalicontabili ucTesseraTessera = new UCCausalicontabili(model);
            // The stack is created with a starting capacity of 20. Controls opened later can be
            // pushed on top of the list control, which stays at the bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucTesseraTessera);
            zenrelorGrid1.Children.Add(ucTesseraTessera);
        }
    }
}
