using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;

namespace Uniemens  
{
    public partial class UCUniemensMesePrec : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensMesePrec()
        {
            InitializeComponent();
        }

        public UCUniemensMesePrec(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            txtTipoLavoratore.Focus();
        }

        /// <summary>
        /// All six week boxes share this handler. The clicked box is handed to the model to change
        /// bridator coverage type, and other senders are ignored.
        /// </summary>
        private void txtTC_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
           
            Controlli.TextBox c = (sender as Controlli.TextBox);
            if (c == null) return;

            model.CambiaTipoCoperturaSettimanaMesePre(c);

        }
    }
}
