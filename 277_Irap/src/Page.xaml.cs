/*
 * Page1 creates an IrapProvider, wraps it in an IrapVVM and places a UCIrap bound to that model
 * inside zenrelorGrid1. UCIrap's buttons each forward a click to one operation on the model.
 * WPFIrapStagionali is a window bound to whichever IrapVVM it is given, closing on Esci or
 * returning a true DialogResult on Ok.
 */
using Controlli;
using Irap;
using Irap.DataAccess;
using Irap.View;
using Irap.VVModel;
using GestioneAnagrafica;
using Libreria;
using LibreriaPaghe;
using Main;
using Microsoft.EntityFrameworkCore.Migrations.Operations;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Media3D;
using Irap.Model;

namespace Irap
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        IrapVVM model = null;
        public Page1()
        {
            InitializeComponent();
           
            var fb = new IrapProvider();
            model = new IrapVVM(fb);
            // The control receives the page's model instance, so its bindings and button handlers
            // act on the same state.
            UCIrap frm = new UCIrap(model);
          
            zenrelorGrid1.Children.Add(frm);
        }
      
   
    }

    /// <summary>
    /// Interaction logic for UCIrap.xaml
    /// </summary>
    public partial class UCIrap : UserControl
    {
        IrapVVM model = null;
        /// <summary>
        /// Only the model-taking constructor sets model, which every click handler below
        /// dereferences.
        /// </summary>
        public UCIrap()
        {

            InitializeComponent();

        }
        public UCIrap(IrapVVM model)
        {
            InitializeComponent();
            this.model = model;
          
            // Setting DataContext lets the XAML bindings resolve against the model's properties.
            DataContext = model;
          
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            
                       model.RicalcoloRivalutazione2012();
 
        }

        private void Stagionali_Click(object sender, RoutedEventArgs e)
        {
            model.MonitoraggioStagionali();

        }

        private void Maxideduzione_Click(object sender, RoutedEventArgs e)
        {
            model.Maxideduzione();
        }
    }

    /// <summary>
    /// Interaction logic for WPFIrapStagionali.xaml
    /// </summary>
    public partial class WPFIrapStagionali : Window
    {
        IrapVVM model;
        public WPFIrapStagionali(IrapVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        // Azione click tasto Esci  
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closing without setting DialogResult makes a ShowDialog caller receive false.
            this.Close();
        }

        // Azione click tasto Ok  
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Se il form è di tipo modale
            DialogResult = true;
            this.Close();
        }
    }
}
