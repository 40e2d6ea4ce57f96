/*
 * User control bound to the shared view model: on load it asks the model to load the room's points
 * and start its timer, and on unload it closes that timer.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Interaction logic for UCGestionePuntiAddebitoVisualizza.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoVisualizza : UserControl
    {

        private VVModel.GestionePuntiAddebitoVVM model = null;
        public UCGestionePuntiAddebitoVisualizza()
        {
            InitializeComponent();
        }
        public UCGestionePuntiAddebitoVisualizza(VVModel.GestionePuntiAddebitoVVM model)
        {

            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            // Screen sizing is applied only in this overload, not in the parameterless one.
            InfoPage.ImpostaDimensioniSchermo(this);

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Data is loaded before the timer starts, so the first tick finds it in place.
            model.CaricaPuntiAddebitoSala();

            model.ImpostaTimer();
        }

        /// <summary>
        /// Pairs with Loaded, so each load starts a timer that the next unload closes.
        /// </summary>
        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
            model.ChiudiTimer();
        }

    }
}
