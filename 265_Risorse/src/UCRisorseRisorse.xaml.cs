/*
 * A resource view with no logic of its own; the constructor sets the shared RisorseVVM as
 * DataContext so the XAML bindings work on it.
 */
using Risorse.VVModel;
using System.Windows.Controls;

namespace Risorse
{
    public partial class UCRisorseRisorse : UserControl
    {
        RisorseVVM model = null;
        public UCRisorseRisorse()
        {
            InitializeComponent();
        }
        public UCRisorseRisorse(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
