/*
 * Builds the root page: one provider-backed view model is created and shared with the first user
 * control, which is pushed onto the view model's control stack and shown in the page grid.
 */
using MatrimoniEventi.DataAccess;
using MatrimoniEventi.TabelleLocale;
using MatrimoniEventi.Tavoli.ViewModel;
using MatrimoniEventi.Tavoli.Views;
using MatrimoniEventi.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniEventi
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        MatrimoniEventiVVM model = null;
        public MatrimoniEventiVVM Model { get { return model; } }
        public Page1()
        {
            InitializeComponent();
            MatrimoniEventiProvider prov = new MatrimoniEventiProvider();
            model = new MatrimoniEventiVVM(prov);
            UCMatrimoniEventi pagina = new UCMatrimoniEventi(model);
            // The 20 is only an initial capacity; the stack grows past it as controls are pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(pagina);
            zenrelorGrid1.Children.Add(pagina);
        }
    }
}
