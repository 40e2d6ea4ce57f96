/*
 * Builds the page's object graph: one data provider and one view model shared by everything below
 * it. The main control becomes the first entry of the model's ListaUC stack and the only child
 * added to zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using Controlli;
using GestioneInterventi.DataAccess;
using GestioneInterventi.VVModel;

namespace GestioneInterventi
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    /// 

    public partial class Page1 : Page
    {
        GestioneInterventiVVM model = null;

        public Page1()
        {
            InitializeComponent();
        IGestioneInterventiProvider dataProvider = new GestioneInterventiProvider();

            model = new GestioneInterventiVVM(dataProvider);

            UCGestioneInterventi uc = new UCGestioneInterventi(model);
            // The capacity of 20 only presizes the stack; pushing more controls still grows it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
        }
    }
}
