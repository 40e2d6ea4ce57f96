/*
 * Shows the contributions of the current body and lets one be picked for editing, using the same
 * view model as the list control. The button returns to UCRitenuteEnti by passing the shared
 * ListaUC stack to InfoPage.CambiaPage.
 */
using Libreria;
using RitenuteAltriEnti.DataAccess;
using RitenuteAltriEnti.Model;
using RitenuteAltriEnti.VVModel;
using System.Diagnostics.CodeAnalysis;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RitenuteAltriEnti
{
    /// <summary>
    /// Interaction logic for UCRitenuteEntiGestione.xaml
    /// </summary>
    public partial class UCRitenuteEntiGestione : UserControl
    {
        /// <summary>
        /// This field is public so that ModificaContributi can set it after switching to this
        /// control.
        /// </summary>
        public RitenuteAltriEntiVVM model;

        /// <exclude />
        [SuppressMessage("Microsoft.Usage", "CA1806")]
        public UCRitenuteEntiGestione(RitenuteAltriEntiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;



        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView2.SelectedItem != null)
            {
                // As with bodies, the current contribution is the result of Clone, not the listed
                // item.
                model.ContributoCorrente = (listView2.SelectedItem as Ritenutecontributi).Clone() as Ritenutecontributi;
                model.ModificaContributo = true;
            }
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.CambiaPage<UCRitenuteEnti>(model.ListaUC, model);
        }

        public UCRitenuteEntiGestione()
        {
        }
    }
}
