/*
 * Code-behind for the list of enti. On load it gives the view model the control's Height and asks
 * it to load the data. A double-click on the list calls VediPageAziendeEnti, and the button calls
 * ChiudiPage.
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
    /// Logica di interazione per UCAziendeEntiVisualizza.xaml
    /// </summary>
    public partial class UCAziendeEntiVisualizza : UserControl
    {
        #region DICHIARAZIONI

        AziendeVVM model = null;

        #endregion

        #region COSTRUTTORI

        public UCAziendeEntiVisualizza()
        {
            InitializeComponent();
        }

        public UCAziendeEntiVisualizza(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        #endregion

        #region EVENTI

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The double-click does not read the list's selection here, so the view model must get
            // the chosen row through its bindings.
            model.VediPageAziendeEnti();
        }
        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // In WPF, Height is the explicitly set height, or NaN if none was set, not the
            // rendered ActualHeight. It is stored before CaricaDatiAziendeEnti runs.
            model.AltezzaPannello = this.Height;
            model.CaricaDatiAziendeEnti();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();
        }

        }
}
