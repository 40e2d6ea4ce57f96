/*
 * Hosts the studies screen. The page builds the provider and the view model, creates the user
 * control bound to that model, records it as the first entry of the model's control stack, and
 * places it in the page grid.
 */
using Controlli;
using LibreriaHotel;
using LibreriaHotel.Model;
using StudiHotel.DataAccess;
using StudiHotel.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace StudiHotel
{
    public partial class Page1 : Page
    {

        private VVModel.StudiHotelVVM model = null;
        public Page1()
        {
            InitializeComponent();
            DataAccess.StudiHotelProvider provider = new StudiHotelProvider();
            model = new StudiHotelVVM(provider);

            UCStudiHotel ucStudiHotel = new UCStudiHotel(model);

            // The 20 is only the initial capacity of the stack; it can grow past 20 entries.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucStudiHotel);

            this.zenrelorGrid1.Children.Add(ucStudiHotel);
        }
    }
}
