/*
 * Editing form for the department held in RepartiVVM.ItemCorrente, with the view model as
 * DataContext so its fields and commands bind to it. Esci returns to the previous control. Accorpa
 * first runs the merge into the current department and then returns, which also reloads the
 * department list.
 */
using Reparti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Reparti
{
    /// <summary>
    /// Logica di interazione per UCRepartiGestione.xaml
    /// </summary>
    public partial class UCRepartiGestione : UserControl
    {
        private RepartiVVM model = null;

        public UCRepartiGestione(RepartiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        public UCRepartiGestione()
        {
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            model.Accorpa();
            model.EsciPageGestione();
        }
    }
}
