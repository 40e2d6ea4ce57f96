/*
 * Editing screen for a single characteristic, bound to the shared view model.
 */
using System.Windows;
using System.Windows.Controls;
using CaratteristicheRisorse.VVModel;

namespace CaratteristicheRisorse
{
    /// <summary>
    /// Logica di interazione per UCCaratteristicheRisorse.xaml
    /// </summary>
    public partial class UCCaratteristicheRisorse : UserControl
    {
        private CaratteristicheRisorseVVM model = null;

        public UCCaratteristicheRisorse()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Setting DataContext to the shared view model makes this screen's bindings read from the
        /// same object as the list screen. The parameterless constructor leaves both unset.
        /// </summary>
        public UCCaratteristicheRisorse(CaratteristicheRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Puts the cursor in the description box as soon as the screen appears.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }
    }
}
