/*
 * List screen. On load it asks the view model to fetch all characteristics, and a double-click
 * opens the editing screen through the same view model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using CaratteristicheRisorse.VVModel;

namespace CaratteristicheRisorse
{
    /// <summary>
    /// Logica di interazione per UCCaratteristicheRisorseVisualizza.xaml
    /// </summary>
    public partial class UCCaratteristicheRisorseVisualizza : UserControl
    {
        private CaratteristicheRisorseVVM model = null;

        public UCCaratteristicheRisorseVisualizza()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Binds to the shared view model that Page1 creates and keeps in model for the event
        /// handlers.
        /// </summary>
        public UCCaratteristicheRisorseVisualizza(CaratteristicheRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Uses the model field, so this handler needs the constructor that takes a view model.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageRisorseVisualizza();
        }

        /// <summary>
        /// Loading must run before the filter text is set, because the filter setter uses the view
        /// created here. The load also runs again each time the control is loaded, picking up rows
        /// saved or deleted on the editing screen.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaCaratteristicheRisorse();
            txtDescrizione.Focus();
        }
    }
}
