/*
 * Shows the list of updates from the shared view model: the list is filled when the control loads,
 * and a double-click on the list asks the view model to open the update page.
 */
using FTPAggiornamenti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace FTPAggiornamenti
{
    /// <summary>
    /// Logica di interazione per UCFTPAggiornamentiVisualizza.xaml
    /// </summary>
    public partial class UCFTPAggiornamentiVisualizza : UserControl
    {
        #region Fields

        private FTPAggiornamentiVVM model = null;

        #endregion Fields

        #region Constructors

        public UCFTPAggiornamentiVisualizza()
        {
        }

        public UCFTPAggiornamentiVisualizza(FTPAggiornamentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #endregion Constructors

        #region Methods

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageAggiornamenti();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Loaded fires each time the control enters the visual tree, so the data is reloaded
            // on every return to this view.
            model.CaricaDatiAggiornamenti();

        }

        #endregion Methods
    }
}
