/*
 * Hosts the fund export view: the constructor builds the XAML content, then binds it to the view
 * model it is given and keeps that model.
 */
namespace FondoEst
{
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Media.Animation;

    /// <summary>
    /// Interaction logic for UCFondoEst.xaml
    /// </summary>
    public partial class UCFondoEst : UserControl
    {
        private VVModel.FondoEstVVM model;
        public UCFondoEst(VVModel.FondoEstVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
