/*
 * Provides the TFR advance view, bound to the shared view model, with no logic of its own.
 */
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Logica di interazione per UCCalcoloCedoliniTfrAnticipoTFR.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniTfrAnticipoTFR : UserControl
    {
        CalcoloCedoliniVVM model;
        /// <summary>
        /// Created by UCCalcoloCedoliniTfr after it has set TfrNetto, so the bindings read that
        /// value.
        /// </summary>
        public UCCalcoloCedoliniTfrAnticipoTFR(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
