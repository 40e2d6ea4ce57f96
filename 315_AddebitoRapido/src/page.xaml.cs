/*
 * Builds the page by passing a data provider into a new view model, creating the entry control
 * around that model, and placing the control in zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using AddebitoRapido.Model;
using Libreria;
using AddebitoRapido.VVModel;
using AddebitoRapido.DataAccess;
using System.Windows.Controls.Primitives;

namespace AddebitoRapido
{
    /// <summary>
    /// Page1.xaml에 대한 상호 작용 논리
    /// </summary>
    public partial class Page1 : Page
    {
        AddebitoRapidoVVM model = null;

        public Page1()
        {
            InitializeComponent();

            AddebitoRapidoProvider prov = new AddebitoRapidoProvider();
            model = new AddebitoRapidoVVM(prov);

            UCAddebitoRapido ucinp = new UCAddebitoRapido(model);

            // The view model keeps a stack of user controls with initial capacity 20, and the
            // entry control is its first element.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucinp);

            zenrelorGrid1.Children.Add(ucinp);
        }
    }
}
