/*
 * Code-behind for the direct-print screen, which turns combo-box changes into reloads on the
 * shared view model. A cmbAzienda change runs CaricaAttivita. A cmbAttivita change runs
 * CaricaDipendenti and then CaricaVoci. A cboTipoVoce change runs CaricaVoci.
 */
using StatisticaVociCedolino.Model;
using StatisticaVociCedolino.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Controlli;

namespace StatisticaVociCedolino
{
    public partial class UCStatisticaVociCedolinoDiretta : UserControl
    {
        StatisticaVociCedolinoVVM model = null;

        public UCStatisticaVociCedolinoDiretta()
        {
            InitializeComponent();            
        }

        public UCStatisticaVociCedolinoDiretta(StatisticaVociCedolinoVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;            
        }

        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // The model stays null until the second constructor assigns it, including while
            // InitializeComponent runs, so events raised before then are ignored.
            if (model == null)
                return;
            model.CaricaAttivita();
        }

        private void cmbAttivita_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model == null)
                return;

            model.CaricaDipendenti();
            model.CaricaVoci();
        }

        private void cboTipoVoce_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model == null)
                return;

            model.CaricaVoci();
        }
    }
}
