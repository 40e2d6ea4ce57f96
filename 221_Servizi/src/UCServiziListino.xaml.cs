/*
 * Price list subform that only sets the shared ServiziVVM as DataContext; everything it shows
 * comes from XAML bindings to that model.
 */
using System.Windows.Controls;
using Servizi.VVModel;
using Servizi.Model;

namespace Servizi
{
    /// <summary>
    /// Interaction logic for UCServiziListino.xaml
    /// </summary>
    public partial class UCServiziListino : UserControl
    {
        private ServiziVVM model = null;
        public UCServiziListino()
        {
            InitializeComponent();
        }

        public UCServiziListino(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
       
    }
}
