/*
 * Porter form with no code-behind logic. Its content comes entirely from bindings to the shared
 * view model, which the constructor below sets as the DataContext.
 */
using Controlli;
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows.Controls;

namespace HouseKeeping


{
    public partial class UCHouseKeepingFacchini : UserControl
    {
        HouseKeepingVVM model = null;
        public UCHouseKeepingFacchini()
        {
            InitializeComponent();
        }

        public UCHouseKeepingFacchini(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;


        }
    }
}
