/*
 * Front-page view. When it is built with a view model, it stores the model and makes it the
 * DataContext for the markup's bindings.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls.Primitives;
using Controlli;

namespace DichiarazioniAnnuali.Anno2014
{
    public partial class UCFrontespizio : UserControl
    {
        private DichiarazioniAnnualiVVM model = null;
        public UCFrontespizio(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Without a model, DataContext is left to the caller or to a value inherited from a
        /// parent.
        /// </summary>
        public UCFrontespizio()
        {
            InitializeComponent();
        }


    }
}
