/*
 * User control that binds its XAML to the view-model it is given and forwards button clicks to it:
 * filtering the files, updating from JSON, and closing the ControlliTelematici page through
 * InfoGlobali.
 */
using ControlliTelematici.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace ControlliTelematici
{
    /// <summary>
    /// Logica di interazione per UCControlliTelematici.xaml
    /// </summary>
    public partial class UCControlliTelematici : System.Windows.Controls.UserControl
    {
        ControlliTelematiciVVM model = null;
        public UCControlliTelematici( ControlliTelematiciVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
            lvfiles.ContextMenu = new ContextMenu();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraFiles();
        }

        /// <summary>
        /// The context menu opens only over a selected row. With no selection the event is marked
        /// handled, which cancels it; otherwise the model builds a new menu each time it opens.
        /// </summary>
        private void ListView_ContextMenuOpening(object sender, ContextMenuEventArgs e)
        {
            if (lvfiles.SelectedItem == null)
                e.Handled = true;
            else
                lvfiles.ContextMenu = model.CreateContextMenu();
        }
        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("ControlliTelematici");
        }
        private void Button_Click_4(object sender, RoutedEventArgs e)
        {
            model.UpdateFromJson();
            
        }
    }
}
