/*
 * Screen whose constructor keeps the shared view-model and makes it the data context, so its XAML
 * bindings read and write that model.
 */
using System.Windows;
using System.Windows.Controls;

namespace Comunicazioni730
{
    public partial class UCComunicazioni730 : UserControl
    {
        Comunicazioni730.VVModel.Comunicazioni730VVM model = null;

        public UCComunicazioni730(Comunicazioni730.VVModel.Comunicazioni730VVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
