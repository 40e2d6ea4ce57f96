using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.Model;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniContributi.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniContributi : UserControl
    {
        private CalcoloCedoliniVVM model;

        /// <summary>
        /// The screen has no logic of bridator own; everything shown comes from binding to the shared
        /// model.
        /// </summary>
        public UCCalcoloCedoliniContributi(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
