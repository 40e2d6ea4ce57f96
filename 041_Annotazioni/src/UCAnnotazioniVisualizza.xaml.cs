/*
 * Code-behind for the note list control, bound to the shared AnnotazioniVVM. On load it reloads
 * the notes, and a double-click opens the edit control. When the module combo loses keyboard
 * focus, the type combo is enabled only for module filter 6.
 */
using Annotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Annotazioni
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioniVisualizza.xaml
    /// </summary>
    public partial class UCAnnotazioniVisualizza : UserControl
    {
        private AnnotazioniVVM model = null;
        public UCAnnotazioniVisualizza()
        {
            InitializeComponent();
        }

        public UCAnnotazioniVisualizza(AnnotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // InfoPage.VediPage shows a UCAnnotazioni for the note in AnnotazioniCorrente, and
            // ctrTipomodulo then sets swHotel from that note's module.
            model.VediPageAnnotazioniVisualizza();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // CaricaAnnotazioni builds a new collection and view each time the control loads, with
            // the filter attached, so the list shows data saved by the edit control.
            model.CaricaAnnotazioni();
        }

        private void ComboBox_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Example: IdModuloFiltro 6 enables cmbTipo, while 0 (no module filter) or any other
            // module disables it.
            if (model.IdModuloFiltro == 6)
                cmbTipo.IsEnabled = true;
            else
                cmbTipo.IsEnabled = false;
        }
    }
}
