/*
 * User control that lists services from a ServiziVVM. Double-clicking the list asks the model to
 * open its service view page.
 */
using Controlli;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Servizi
{
    public partial class UCServiziVisualizza : UserControl
    {
        private VVModel.ServiziVVM model = null;
        public UCServiziVisualizza()
        {
            InitializeComponent();
        }
        public UCServiziVisualizza(VVModel.ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageServizioVisualizza();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // With exactly one structure it is preselected and the combo box is locked, since
            // there is nothing to choose. The filtered view is rebuilt in every case. Loaded uses
            // model, which only the second constructor sets.
            if (model.LStruttureRicettive.Count == 1)
            {
                model.StrutturaCorrente = model.LStruttureRicettive.First();
                cboSR.IsEnabled = false;
            }
            model.VistaFiltrata();
        }
    }
}
