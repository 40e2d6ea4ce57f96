/*
 * Editing view for one payslip, bound to the shared view model, whose buttons forward to the
 * model's update, delete, exit, variant change and cost centre change. A scroll viewer holds
 * either the payslip body panel or the view of body lines, and btnVoci switches between them. The
 * button's caption shows which of the two a click will open.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using ModificaCedolini.VVModel;

namespace ModificaCedolini
{
    /// <summary>
    /// Interaction logic for UCModificaCedoliniGestione.xaml
    /// </summary>
    public partial class UCModificaCedoliniGestione : UserControl
    {

        /// <summary>
        /// This constructor skips InitializeComponent, so an instance built this way has no loaded
        /// content and no model.
        /// </summary>
        public UCModificaCedoliniGestione()
        {

        }
        private ModificaCedoliniVVM model = null;
        public UCModificaCedoliniGestione(ModificaCedoliniVVM model)
        {
            InitializeComponent();
            scrollViewer1.Content = new UCModificaCedoliniCorpo();
            this.model = model;
            this.DataContext = model;

        }

        
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
             model.EsciPageCalcolo();
           
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {

            model.CambioVariante();
        }
        private void btnVocicorpo_Click(object sender, RoutedEventArgs e)
        {
            // The caption picks the mode: while it contains "voci", the body panel is showing and
            // the scroll viewer is handed to the model's GestioneVoci. Otherwise a fresh body
            // panel replaces whatever is there.
            if (btnVoci.Content.ToString().ToLower().Contains("voci"))
            {
                model.GestioneVoci(scrollViewer1);
                btnVoci.Content = "Corpo cedolino";
            }   
            else
            {
                scrollViewer1.Content = new UCModificaCedoliniCorpo();
                btnVoci.Content = "_Voci corpo";
            }
               
        }
        private void btnCentroCosto_Click(object sender, RoutedEventArgs e)
        {
            model.CambioCentroCosto();
        }
    }
}
