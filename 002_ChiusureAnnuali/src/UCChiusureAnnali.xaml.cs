/*
 * Code-behind for the closing screen. It uses the shared view-model as its DataContext and
 * forwards two UI events to it.
 */
using ChiusureAnnuali.VVModel;
using Libreria;
using Libreria.Controlli.MTV;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace ChiusureAnnuali
{
    /// <summary>
    /// Logica di interazione per UCChiusureAnnuali.xaml
    /// </summary>
    public partial class UCChiusureAnnuali : UserControl
    {
        private ChiusureAnnualiVVM model = null;
        public UCChiusureAnnuali(ChiusureAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Fires on every selection change and reloads ListaAziende from whatever StudioFiltro
        /// holds at that moment.
        /// </summary>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaAziende();
        }

        /// <summary>
        /// Loaded fires each time the control enters the visual tree, so the saved selections are
        /// reloaded whenever the screen is shown again.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaSelezioniAnagrafiche();
        }
    }
}
