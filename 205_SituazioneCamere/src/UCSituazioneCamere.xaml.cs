/*
 * A WPF user control that shows a SituazioneCamereVVM. The view model is built by the caller and
 * handed in, and the control only stores it and sets it as its DataContext so that its XAML
 * bindings resolve against it.
 */
using System.Windows;
using System.Windows.Controls;

namespace SituazioneCamere
{
    /// <summary>
    /// Interaction logic for UCSituazioneCamere.xaml
    /// </summary>
    public partial class UCSituazioneCamere : UserControl
    {
        SituazioneCamere.VVModel.SituazioneCamereVVM model = null;

        /// <summary>
        /// This constructor leaves DataContext unset, so bindings have no source unless one is
        /// assigned from outside.
        /// </summary>
        public UCSituazioneCamere()
        {
            InitializeComponent();
        }
        public UCSituazioneCamere(SituazioneCamere.VVModel.SituazioneCamereVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext after InitializeComponent lets the loaded XAML bindings pick up
            // the view model at once.
            this.DataContext = model;
        }
    }
}
