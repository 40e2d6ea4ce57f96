using FTPAggiornamenti.Model;
using FTPAggiornamenti.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Model = FTPAggiornamenti.Model;

namespace FTPAggiornamenti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        #region Fields

        private FTPAggiornamentiVVM model = null;

        #endregion Fields

        #region Constructors

        public Page1()
        {
            InitializeComponent();

            DataAccess.FTPAggiornamentiProvider prov = new DataAccess.FTPAggiornamentiProvider();

            // The same view-model instance is handed to every user control, so they all share bridator
            // current-item and stack state.
            model = new FTPAggiornamentiVVM(prov);

            model.CreaPannelloFTPAggiornamenti(stackPanel1);

            var uc = new UCFTPAggiornamentiVisualizza(model);

            // The stack holds the user controls shown in grid1; the visualizza control is the
            // bottom entry, pushed before it is added to the grid.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            grid1.Children.Add(uc);
        }


        #endregion Constructors
    }
}
