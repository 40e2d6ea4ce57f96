/*
 * Sets up the start page: it builds the data provider and the shared view model, hands the page's
 * button panel to the model and marks the personal-data button active. It then shows the list
 * control in the grid.
 */
using Professionisti.DataAccess;
using Professionisti.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace Professionisti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        ProfessionistiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            ProfessionistiProvider provider = new ProfessionistiProvider();
            model = new ProfessionistiVVM(provider);
            model.Pannello = StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Dati anagrafici";
            UCProfessionistiVisualizza UCProf = new UCProfessionistiVisualizza(model);
            // The stack gets an initial capacity of 20 and starts with only the list control in
            // it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCProf);
            zenrelorGrid1.Children.Add(UCProf);
        }
    }
}
