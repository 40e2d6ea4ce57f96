/*
 * User control with no logic of its own: it binds its XAML to whatever FAgricoliVVM the caller
 * passes in.
 */
using FAgricoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace FAgricoli
{

    public partial class UCFAgricoliDipendentiDA : UserControl
    {
        private FAgricoliVVM model = null;
        public UCFAgricoliDipendentiDA()
        {
            InitializeComponent();
        }
        public UCFAgricoliDipendentiDA(FAgricoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
