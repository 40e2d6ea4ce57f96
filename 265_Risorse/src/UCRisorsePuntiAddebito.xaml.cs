/*
 * A charge-point view with no logic of its own; the constructor sets the shared RisorseVVM as
 * DataContext so the XAML bindings work on it.
 */
using Risorse.VVModel;
using System.Windows.Controls;

namespace Risorse
{
    public partial class UCRisorsePuntiAddebito : UserControl
    {
        RisorseVVM model = null;
        public UCRisorsePuntiAddebito()
        {
            InitializeComponent();
        }

        public UCRisorsePuntiAddebito(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
