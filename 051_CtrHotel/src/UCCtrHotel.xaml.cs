/*
 * Edit form for a hotel contract, bound to the shared CtrHotelVVM. On load it focuses the
 * description box; for a contract whose Id is not 0, it rebuilds the button panel and shows it.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using CtrHotel.VVModel;
using CtrHotel.Model;
using Controlli;

namespace CtrHotel
{
    /// <summary>
    /// Interaction logic for UCCtrHotel.xaml
    /// </summary>
    public partial class UCCtrHotel : UserControl
    {
        CtrHotelVVM model = null;
        
        public UCCtrHotel()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Chains to the parameterless constructor, so InitializeComponent runs before the model
        /// becomes the DataContext.
        /// </summary>
        public UCCtrHotel(CtrHotelVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;            
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtDescrizione.Focus();
			
			if (model.CtrHotelCorrente.Id != 0)
            {
                model.CreaPannelloCtrHotel();
                this.model.Pannello.Visibility = Visibility.Visible;
            }
        }
    }
}
