/*
 * User control whose only job is to bind its XAML to the FAgricoliVVM it is given. Page1 creates
 * it as the first control shown.
 */
using FAgricoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace FAgricoli
{
    public partial class UCFAgricoliVisualizza : UserControl
    {
        private FAgricoliVVM model = null;
        public UCFAgricoliVisualizza()
        {
            InitializeComponent();
        }
        public UCFAgricoliVisualizza(FAgricoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
