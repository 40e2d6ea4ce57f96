using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        public Page1()
        {
            // Hidden, not collapsed, so the button row keeps bridator layout space while the list is
            // shown; the list control hides it again on every load.
            InitializeComponent();
            DataAccess.TipologieRisorseProvider tm = new DataAccess.TipologieRisorseProvider();
            model = new VVModel.TipologieRisorseVVM(tm);
            model.Pannello = StackBottoni;
            model.Pannello.Visibility = Visibility.Hidden;
            model.CreaPannelloTR();
            UCTipologieRisorseVisualizza frame = new UCTipologieRisorseVisualizza(model);
            // Used as a navigation stack of user controls; the list view pushed here is the bottom
            // entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(frame);
            zenrelorGrid1.Children.Add(frame);
        }
        VVModel.TipologieRisorseVVM model = null;
    }
}
