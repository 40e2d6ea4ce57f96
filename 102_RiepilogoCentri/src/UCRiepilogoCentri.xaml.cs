/*
 * A user control whose bindings resolve against a RiepilogoCentriVVM. Only the one-argument
 * constructor sets that view model as DataContext; the parameterless one leaves DataContext unset.
 */
using System.Windows;
using System.Windows.Controls;

namespace RiepilogoCentri
{
    /// <summary>
    /// Interaction logic for UCRiepilogoCentri.xaml
    /// </summary>
    public partial class UCRiepilogoCentri : UserControl
    {
        private VVModel.RiepilogoCentriVVM model = null;
        public UCRiepilogoCentri()
        {
            InitializeComponent();
        }
        public UCRiepilogoCentri(RiepilogoCentri.VVModel.RiepilogoCentriVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

    }
}
