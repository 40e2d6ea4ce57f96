/*
 * Code-behind for the collection-id movement editor; its only work is binding to and registering
 * with the shared AcquisizioneFrontOfficeVVM.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Xps;
using Controlli;
using LibreriaMagazzino;
using Microsoft.Win32;
using Libreria;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;

namespace AcquisizioneFrontOffice
{
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimentiIdIncasso : UserControl
    {
        private AcquisizioneFrontOfficeVVM model = null;

        /// <summary>
        /// Registers this control on the shared model, which also becomes bridator binding source.
        /// </summary>
        public UCAcquisizioneFrontOfficeRaccordoMovimentiIdIncasso(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();

            this.model = model;

            // The XAML bindings resolve against the model only from this assignment on.
            DataContext = model;

            model.UCAFORRMII = this;
        }
    }
}
