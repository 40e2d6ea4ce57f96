/*
 * Code-behind for the print page. It binds to the shared VociAmmortamentoVVM, and its buttons
 * forward to Stampe and EsciPageStampa. Unlike the sibling pages, it does not register itself on
 * the view model.
 */
using LibreriaContabilita;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using VociAmmortamento.Model;
using VociAmmortamento.VVModel;
using Libreria;

namespace VociAmmortamento
{
    /// <summary>
    /// Interaction logic for UCVociAmmortamentoGestioneStampe.xaml
    /// 
    /// </summary>


    public partial class UCVociAmmortamentoGestioneStampe : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes a model.
        /// </summary>
        private VociAmmortamentoVVM model = null;

        /// <summary>
        /// Skips InitializeComponent and leaves model null, so such an instance has no XAML content
        /// and no wired buttons.
        /// </summary>
        public UCVociAmmortamentoGestioneStampe()
        {
        }

        public UCVociAmmortamentoGestioneStampe(VociAmmortamentoVVM model)
        {
            InitializeComponent();

            this.model = model;

            // No back-reference is set here, unlike in the other pages, so the view model holds no
            // field for this control.
            DataContext = model;
        }


        #region ROUTED EVENT PAGINA

        // **************************************************** 
        // INIZIO LETTURA DATI
        // **************************************************** 
        // TIPO: routed
        // DESCRIZIONE: apertura pagina
        // **************************************************** 
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
        // **************************************************** 
        // FINE LETTURA DATI
        // **************************************************** 



        // **************************************************** 
        // INIZIO esci
        // **************************************************** 
        // TIPO: routed
        // DESCRIZIONE: click pulsante esci
        // **************************************************** 
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closing the page is left to the view model.
            model.EsciPageStampa();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Printing is done entirely by the view model's Stampe method.
            model.Stampe();
        }
        #endregion
    }

}
