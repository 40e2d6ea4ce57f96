/*
 * Hosts the company deletion screen. The constructor wires a provider into the view model and
 * creates the user control bound to it. It then pushes that control as the first entry of the view
 * model's control stack and shows it in the grid.
 */
using CancellazioneAzienda.DataAccess;
using CancellazioneAzienda.VVModel;
using Controlli;
using System.Collections.Generic;
using System.Windows.Controls;

namespace CancellazioneAzienda
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CancellazioneAziendaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            CancellazioneAziendaProvider provider = new CancellazioneAziendaProvider();
            model = new CancellazioneAziendaVVM(provider);
            UCCancellazioneAzienda uc = new UCCancellazioneAzienda(model);

            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
