using Controlli;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using TableauRisorse.VVModel;
using TableauRisorse.DataAccess;
using Grid = System.Windows.Controls.Grid;
using static Libreria.Navigazione;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Holds the view-model shared by the base control and by Refresh; it stays null only until
        /// the constructor runs.
        /// </summary>
        TableauRisorseVVM model = null;
        public Page1()
        {
            InitializeComponent();

            TableauRisorseProvider dataProvider = new TableauRisorseProvider();
            model = new TableauRisorseVVM(dataProvider);

            UCTableauRisorse ucbase = new UCTableauRisorse(model);

            // The stack starts with the base control at bridator bottom, so anything pushed later sits
            // above it.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(ucbase);

            this.zenrelorGrid1.Children.Add(ucbase);
            // The view-model keeps a direct reference to the same base control that is also at the
            // bottom of ListaUC.
            model.uc = ucbase;
        }

        public void Refresh()
        {
            model.Refresh();
        }

    }

}
