/*
 * Binds the collaborator form to the shared view model and puts keyboard focus on txtComune each
 * time the control loads.
 */
using System.Windows;
using System.Windows.Controls;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensCollaboratori : UserControl
    {
        private UniemensVVM model = null;

        /// <summary>
        /// This constructor sets no model or DataContext.
        /// </summary>
        public UCUniemensCollaboratori()
        {
            InitializeComponent();
        }

        public UCUniemensCollaboratori(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtComune.Focus();
        }
    }
}
