/*
 * WPF user control whose code-behind only attaches a PartenzeArriviVVM as DataContext, so the
 * bindings in its XAML resolve against that view model.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli.Command;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.Model;
using Main;
using PartenzeArrivi.DataAccess;
using PartenzeArrivi.Model;
using PartenzeArrivi.VVModel;
using PartenzeArrivi;
using Controlli;

namespace PartenzeArrivi
{
    /// <summary>
    /// Interaction logic for UCPartenzeArrivi.xaml
    /// </summary>
    public partial class UCPartenzeArrivi : UserControl
    {
        VVModel.PartenzeArriviVVM model = null;
        /// <summary>
        /// The parameterless form leaves both DataContext and the model field unset, so bindings
        /// stay empty until something supplies a view model.
        /// </summary>
        public UCPartenzeArrivi()
        {
            InitializeComponent();

        }
        public UCPartenzeArrivi(VVModel.PartenzeArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
