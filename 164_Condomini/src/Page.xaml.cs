using Condomini.DataAccess;
using Condomini.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;

namespace Condomini
{
    /// <summary>
    /// The start of the condominiums: the list of condominiums, with the side panel of the pages
    /// of the one opened (registry, stairwells, fee types, tables, units).
    /// </summary>
    public partial class Page1 : Page
    {
        CondominiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            CondominiProvider provider = new CondominiProvider();
            model = new CondominiVVM(provider);
            model.Pannello = StackBottoni;
            model.CreaPannello();
            UCCondomini uc = new UCCondomini(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
