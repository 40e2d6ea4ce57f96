/*
 * Shows the saved listings of a shared FormularioVVM, loading them through CaricaTabulati when the
 * control loads and asking the model to show one through VediTabulato on a double-click.
 */
using Formulario.VVModel;
using Formulario.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Formulario
{
    /// <summary>
    /// Logica di interazione per UCTabulatoVisualizza.xaml
    /// </summary>
    public partial class UCTabulatoVisualizza : UserControl
    {
        FormularioVVM model = null;

        public UCTabulatoVisualizza()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Both handlers use model, so the control needs this constructor.
        /// </summary>
        public UCTabulatoVisualizza(FormularioVVM model):this()
        {
            this.model = model;
            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.model.CaricaTabulati();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            this.model.VediTabulato();
        }
    }
}
