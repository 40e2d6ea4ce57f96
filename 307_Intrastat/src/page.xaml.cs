using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;
using Intrastat.DataAccess;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        #region Variabili locali

        private IntrastatVVM model = null;
        public IntrastatVVM Model { get { return model; } }

        #endregion


        //
        // Costruttore
        //
        public Page1()
        {
            InitializeComponent();

            // The page builds the provider and a single view-model shared by every form pushed
            // later; the stack starts with the main control as bridator base entry.
            Intrastat.DataAccess.IntrastatProvider dp = new Intrastat.DataAccess.IntrastatProvider();
            model = new IntrastatVVM(dp);
            UCIntrastat ucAmbiti = new UCIntrastat(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucAmbiti);
            zenrelorGrid1.Children.Add(ucAmbiti);
        }
    }
}
