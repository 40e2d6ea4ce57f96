/*
 * Builds the view model over a new CassaHotelProvider, creates the main control on it, seeds the
 * model's control stack with that control and shows it in the grid.
 */
using CassaHotel.DataAccess;
using System.Collections.Generic;
using System.Windows.Controls;

namespace CassaHotel
{
    public partial class Page1 : Page
    {
        VVModel.CassaHotelVVM model = null;
        public Page1()
        {
            InitializeComponent();
            CassaHotelProvider context = new CassaHotelProvider();
            model = new VVModel.CassaHotelVVM(context);
            UCCassaHotel UC = new UCCassaHotel(model);
            // The capacity of 20 is only an initial size, and the stack grows beyond it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UC);
            zenrelorGrid1.Children.Add(UC);

        }
    }
}
