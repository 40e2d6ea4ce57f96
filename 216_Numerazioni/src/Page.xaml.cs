/*
 * Builds the page content by creating a NumerazioniProvider, wrapping it in a NumerazioniVVM, and
 * showing a UCNumerazioni bound to that model inside zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Numerazioni.DataAccess;
using Numerazioni.VVModel;

namespace Numerazioni
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private NumerazioniVVM model = null;
        public Page1()
        {
            this.InitializeComponent();
            NumerazioniProvider data = new NumerazioniProvider();
            model = new NumerazioniVVM(data);
            UCNumerazioni uCNumerazioni = new UCNumerazioni(model);
            // ListaUC starts as a stack holding the list control as its first entry; 20 is only
            // the initial capacity, and the Stack grows past it.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(uCNumerazioni);
            zenrelorGrid1.Children.Add(uCNumerazioni);
        }
    }
}
