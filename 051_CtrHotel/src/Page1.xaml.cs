/*
 * Builds the hotel contract page. A provider feeds a new CtrHotelVVM, which gets the StackBottoni
 * panel, builds it and then keeps it hidden. The model then starts a stack of user controls
 * holding the view control, which is also placed in the grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using CtrHotel.VVModel;
using CtrHotel.DataAccess;

namespace CtrHotel
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CtrHotelVVM model = null;

        public Page1()
        {                    
            InitializeComponent();                                    
            CtrHotelProvider provider = new CtrHotelProvider();
            model = new CtrHotelVVM(provider);
            model.Pannello = this.StackBottoni;
            model.CreaPannelloCtrHotel();
            this.model.Pannello.Visibility = Visibility.Collapsed;
            // The stack has room for 20 entries at the start, and the view control pushed next is
            // its first and top item.
            model.ListaUC = new Stack<UserControl>(20);
            UCCtrHotelVisualizza ucVisualizza = new UCCtrHotelVisualizza(model);
            model.ListaUC.Push(ucVisualizza);                        
            this.zenrelorGrid1.Children.Add(ucVisualizza);
        }
    }
}
