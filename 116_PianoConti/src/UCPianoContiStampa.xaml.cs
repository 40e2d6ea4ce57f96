/*
 * Takes the shared view-model as DataContext and passes each button click to it; the view-model
 * does the work.
 */
using System.Windows;
using System.Windows.Controls;

using PianoConti.VVModel;
using PianoConti.Model;

namespace PianoConti
{
    public partial class UCPianoContiStampa
    {
        /// <summary>
        /// This control only forwards bridator two print buttons to the view-model.
        /// </summary>
        private PianoContiVVM model = null;
        /// <summary>
        /// Unlike the other controls, this one does not register itself on the view-model.
        /// </summary>
        public UCPianoContiStampa(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnStampaStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaPco();
        }

        private void btnStrutturaStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StrutturaPco();
        }
    }
}
