/*
 * Binds to a view model and calls CaricaAttivita on it whenever the company selection changes.
 */
using Controlli;
using DatiStatistici.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DatiStatistici
{
    /// <summary>
    /// Logica di interazione per UCDatiStatistici.xaml
    /// </summary>
    public partial class UCDatiStatistici : UserControl
    {

        DatiStatisticiVVM model = null;
        public UCDatiStatistici()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Chains to the parameterless constructor so InitializeComponent runs before DataContext
        /// is set.
        /// </summary>
        public UCDatiStatistici(DatiStatisticiVVM model):this()
        { 
            this.model = model;
            this.DataContext = model;


        }

        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // With no model, as after the parameterless constructor, the change is ignored.
            if (model == null) return;
            model.CaricaAttivita();
        }
    }
}
