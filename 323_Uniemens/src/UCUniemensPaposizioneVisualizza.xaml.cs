/*
 * Code-behind for a list view of Paposizione records held in a shared UniemensVVM. When loaded, it
 * has the model load the records, reports the control height and collapses the model's panel. The
 * AziendeEnti combo box is enabled only when the current AziendaCorrente has more than one entry.
 * Double-clicking the list asks the model to open the detail page.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;
using System.Windows.Threading;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensPaposizioneVisualizza.xaml
    /// </summary>
    public partial class UCUniemensPaposizioneVisualizza : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensPaposizioneVisualizza()
        {
            InitializeComponent();

        }

        public UCUniemensPaposizioneVisualizza(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            
            // The records are loaded before the panel is collapsed and the combo box is set, and
            // this happens on every Loaded event.
            model.CaricaUniemenspaposizioni();
            this.model.AltezzaPannello = this.Height;
            model.Pannello.Visibility = Visibility.Collapsed;

            // The combo box starts disabled and stays so when AziendeEnti is null or has zero or
            // one item. For example, a Count() of 2 enables it, but 1 does not.
            cboAziendeEnti.IsEnabled = false;

            // The null check has to come first, because Count() throws on a null sequence.
            if (model.AziendaCorrente.AziendeEnti != null)

                if (model.AziendaCorrente.AziendeEnti.Count() > 1)
                    cboAziendeEnti.IsEnabled = true;

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUniemensPaposizione();
        }
    }
}
