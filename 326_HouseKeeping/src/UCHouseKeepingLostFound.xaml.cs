/*
 * Lost-and-found form. All its content is bound to the shared view model, which the constructor
 * below sets as the DataContext.
 */
using HouseKeeping.VVModel;
using System.Windows.Controls;

namespace HouseKeeping

{
    public partial class UCHouseKeepingLostFound : UserControl
    {
        HouseKeepingVVM model = null;
        public UCHouseKeepingLostFound()
        {
            InitializeComponent();
        }

        public UCHouseKeepingLostFound(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;


        }
    }
}
