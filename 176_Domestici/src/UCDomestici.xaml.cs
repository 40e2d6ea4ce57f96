/*
 * User control whose DataContext is the shared DomesticiVVM. Its two selection handlers call the
 * model's loaders, which run in the order company, then activities, then employees.
 */
using Domestici.VVModel;
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace Domestici
{
    public partial class UCDomestici : UserControl
    {
        private DomesticiVVM model = null;
        public UCDomestici()
        {
            InitializeComponent();
        }

        public UCDomestici(DomesticiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings declared in the XAML resolve against the model that Page1 passes in.
            DataContext= model;
    }

        /// <summary>
        /// Changing the company reloads bridator activities and, through them, the employees.
        /// </summary>
        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e) {
            // The parameterless constructor leaves model null, and in that case the handler does
            // nothing.
            if(model == null) return;
            model.CaricaAttivita();
        }

        /// <summary>
        /// Another activity reloads its employees.
        /// </summary>
        private void cmbAttivita_SelectionChanged(object sender, SelectionChangedEventArgs e) {
            // CaricaDipendenti reads AziendaAttivita.Id, so it must not run while no activity is
            // set.
            if(model == null || model.DomesticiCorrente.AziendaAttivita == null) return;
            model.CaricaDipendenti();
        }
    }
}
