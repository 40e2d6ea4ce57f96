/*
 * Hosts the unpaid-effects screen: Page1 builds the provider and view model, creates the effects
 * view and places it in the page grid. The view binds to the shared view model, and its row
 * buttons pass the effect id held in their Tag to InsolutoEffetto or CancellaInsolutoEffetto.
 */
using System.Windows;
using System.Windows.Controls;
using EffettiInsoluti.VVModel;
using EffettiInsoluti.Model;
using Controlli;
using System.Collections.Generic;
using Libreria;
using EffettiInsoluti.DataAccess;
using LibreriaMagazzino.Model;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using Button = System.Windows.Controls.Button;

namespace EffettiInsoluti
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        #region Fields
        EffettiInsolutiVVM model = null;
        #endregion

        #region Constructors
        public Page1()
        {
            InitializeComponent();
          
            EffettiInsolutiProvider provider = new EffettiInsolutiProvider();
            // A single view model instance is shared by the page and the view it creates.
            model = new EffettiInsolutiVVM(provider);
            UCEffettiInsoluti ucvisualizza = new UCEffettiInsoluti(this.model);
            // The stack is created after the view because the view's constructor does not use it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucvisualizza);
            zenrelorGrid1.Children.Add(ucvisualizza);
        }

        #endregion
    }



    /// <summary>
    /// Logica di interazione per UCEffettiInsoluti.xaml
    /// </summary>
    public partial class UCEffettiInsoluti : UserControl
    {
        #region Fields
        EffettiInsolutiVVM model = null;
        #endregion
        public UCEffettiInsoluti(EffettiInsolutiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext lets the XAML bindings and VisualizzaCommand reach the view
            // model.
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("EffettiInsoluti");
        }
    
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cboClifor.Focus();
        }

        private void btnCO_Click(object sender, RoutedEventArgs e)
        {
            var button = sender as Button;
            if (button != null)
            {
                // The button's Tag must hold a boxed int effect id; any other value leaves the
                // click ignored.
                var tagvalue = button.Tag as int?;
                if (tagvalue != null)
                    model.InsolutoEffetto(tagvalue.Value);
            }
        }

        private void btnCA_Click(object sender, RoutedEventArgs e)
        {
            var button = sender as Button;
            if (button != null)
            {
                var tagvalue = button.Tag as int?;
                // Same Tag rule as btnCO_Click, but the id goes to CancellaInsolutoEffetto.
                if (tagvalue != null)
                    model.CancellaInsolutoEffetto(tagvalue.Value);
            }
        }

     
        }
}
