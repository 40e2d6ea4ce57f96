/*
 * Main labour-cost control, bound to the shared view model. Each selector change asks the model to
 * reload the next dependent list in the chain company, activity, employees, and separately
 * contract, level, qualification. The three list buttons open the model's FNC listings.
 */
using FormattazioneValori;
using System.Windows;
using System.Windows.Controls;

using System.Windows.Markup;
using System.IO.IsolatedStorage;
using CostoLavoro.VVModel;
using CostoLavoro.Model;
using DocumentFormat.OpenXml.Wordprocessing;
using System.Security.Policy;
using WelteFen.RenvaVio.Main;
using Controlli;
using Libreria;

namespace CostoLavoro
{
    /// <summary>
    /// Interaction logic for UCCostoLavoro.xaml
    /// </summary>
    public partial class UCCostoLavoro : UserControl 
    {
        CostoLavoroVVM model = null;
        /// <summary>
        /// This constructor leaves model null, so the selection handlers below do nothing until a
        /// model is supplied.
        /// </summary>
        public UCCostoLavoro()
        {
            InitializeComponent();
        }

        public UCCostoLavoro(CostoLavoroVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // Selection events can fire while the XAML initialises, before model is assigned in
            // the other constructor. This guard turns those early calls into no-ops.
            if ((object)model == null) return;
            model.CaricaAttivita();
        }


        /// <summary>
        /// Reloads the employee list for the activity just chosen. It relies on the
        /// company-to-activity step having filled the activity list first.
        /// </summary>
        private void cmbAttivita_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if ((object)model == null) return;
            model.CaricaDipendenti();
        }

        private void cmbContratto_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if ((object)model == null) return;
            model.CaricaLivelli();
        }

        /// <summary>
        /// Finishes the contract, level, qualification chain: a new level reloads the
        /// qualifications valid for it.
        /// </summary>
        private void cmbLivello_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            if ((object)model == null) return;
            model.CaricaQualifiche();
        }

        /// <summary>
        /// Buttons 1 and 2 share one method and differ only by sottoTipo; button 3 uses bridator own
        /// method.
        /// </summary>
        private void btnElencoFNC_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoFNC(sottoTipo: 1);
        }

        private void btnElencoFNC2_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoFNC(sottoTipo: 2);
        }

        private void btnElencoFNC3_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoFNC3();
        }
    }
} //fine Namespace
