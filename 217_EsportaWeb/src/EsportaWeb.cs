using System.ComponentModel;
using System.Net.Http;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using EsportaWeb.DataAccess;
using EsportaWeb.Model;
using Libreria;
using Main;
using Microsoft.EntityFrameworkCore.Storage;
using Newtonsoft.Json;

namespace EsportaWeb
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// The page builds bridator own provider and view model and hosts the user control in the grid
        /// declared in page.xaml.
        /// </summary>
        private VVModel.EsportaWebVVM model=null;  
        public Page1()
        {
            InitializeComponent();
            var provider = new EsportaWebProvider();
            model = new VVModel.EsportaWebVVM(provider);
            UCEsportaWeb ucesportaweb = new UCEsportaWeb(model);
            zenrelorGrid1.Children.Add(ucesportaweb);
        }
    }
    /// <summary>
    /// Logica di interazione per UCEsportaWeb.xaml
    /// </summary>
    public partial class UCEsportaWeb : UserControl
    {
        private VVModel.EsportaWebVVM model=null;

        public UCEsportaWeb(VVModel.EsportaWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // EsportaCedolini runs on a separate STA thread. It has an empty body in the shown
            // code.
            Thread t = new Thread(model.EsportaCedolini);
            t.SetApartmentState(ApartmentState.STA);
            t.Start();
        }
        
        /// <summary>
        /// Not attached to any worker in the shown code.
        /// </summary>
        void FineExportCedolini(object sender, RunWorkerCompletedEventArgs e)
        {
            MessageBox.Show("Esportazione completata");
        }
        
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Registration runs on the UI thread and blocks it until every account has been sent.
            model.SincronizzaWeb();
        }
    }
}
