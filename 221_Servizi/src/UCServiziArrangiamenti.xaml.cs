/*
 * Arrangements subform that UCServizi places for service types other than "S" and "M". It only
 * sets the shared ServiziVVM as DataContext, so its content comes from XAML bindings.
 */
using System.Windows.Controls;
using Servizi.VVModel;
using Controlli;
using System.Windows;

namespace Servizi
{
    /// <summary>
    /// Interaction logic for UCServiziArrangiamenti.xaml
    /// </summary>
    public partial class UCServiziArrangiamenti : UserControl
    {
        private ServiziVVM model = null;
        public UCServiziArrangiamenti()
        {
            InitializeComponent();
        }

        public UCServiziArrangiamenti(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

        }
    }
}
