/*
 * The constructor that takes a model stores it and makes it the DataContext, so the XAML bindings
 * resolve against it. The parameterless constructor leaves model null and sets no DataContext.
 */
using System.Windows;
using System.Windows.Controls;
using GPStatisticaPresenze.DataAccess;
using GPStatisticaPresenze.VVModel;

namespace GPStatisticaPresenze
{
    /// <summary>
    /// Interaction logic for UCGPStatisticaPresenze.xaml
    /// </summary>
    public partial class UCGPStatisticaPresenze : UserControl
    {
        GPStatisticaPresenzeVVM model = null;

        public UCGPStatisticaPresenze()
        {
            InitializeComponent();
        }

        public UCGPStatisticaPresenze(GPStatisticaPresenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
    }
}
