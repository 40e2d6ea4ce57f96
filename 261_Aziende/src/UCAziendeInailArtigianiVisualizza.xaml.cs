/*
 * Code-behind for the list of INAIL records. On load it hides the view model's Pannello, hands
 * over the control's Height and loads the data. A double-click calls
 * VediPageAziendeInailArtigiani.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.VVModel;
using Aziende.Model;
using System.Windows.Input;
using Libreria;
using Controlli;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeInailArtigianiVisualizza.xaml
    /// </summary>
    public partial class UCAziendeInailArtigianiVisualizza : UserControl
    {
        #region DICHIARAZIONI

        AziendeVVM model = null;

        #endregion

        #region COSTRUTTORI

        public UCAziendeInailArtigianiVisualizza()
        {
            InitializeComponent();
        }

        public UCAziendeInailArtigianiVisualizza(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        #endregion

        #region EVENTI

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The list's selection is not read here, so the view model must get the chosen row
            // through its bindings.
            model.VediPageAziendeInailArtigiani();
        }
        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The order is: hide Pannello, record Height, then load. Height is NaN unless set
            // explicitly, and it is not ActualHeight.
            model.Pannello.Visibility = Visibility.Hidden;
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeInailArtigiani();
        }

    }
}
