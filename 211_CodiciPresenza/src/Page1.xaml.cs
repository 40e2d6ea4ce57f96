/*
 * Builds the page by creating one provider and one view model and making the list control on that
 * model. It then seeds the model's control stack, with an initial capacity of 20, with the list
 * control before adding that control to zenrelorGrid1.
 */
using CodiciPresenza.DataAccess;
using CodiciPresenza.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace CodiciPresenza
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CodiciPresenzaVVM model = null;
        public Page1()
        {
            InitializeComponent();
            CodiciPresenzaProvider provider = new CodiciPresenzaProvider();
            model = new CodiciPresenzaVVM(provider);
            UCCodiciPresenza ucCodiciPresenza = new UCCodiciPresenza
                                    (model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucCodiciPresenza);
            this.zenrelorGrid1.Children.Add(ucCodiciPresenza);
        }
    }
}
