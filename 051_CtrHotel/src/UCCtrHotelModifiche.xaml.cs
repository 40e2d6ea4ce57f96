/*
 * Code-behind for the contract changes list. A double-click on a row puts a Clone of that row into
 * CtrHotelModificheCorrente, so later edits go to the clone and not to the listed object.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using CtrHotel.VVModel;
using CtrHotel.Model;

namespace CtrHotel
{
    /// <summary>
    /// Interaction logic for UCCtrHotelModifiche.xaml
    /// </summary>
    public partial class UCCtrHotelModifiche : UserControl
    {
        CtrHotelVVM model = null;
        public UCCtrHotelModifiche()
        {
            InitializeComponent();
        }
        public UCCtrHotelModifiche(CtrHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void lvwCtrHotelModifiche_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Editing is enabled before the null check. A double-click with no row selected
            // therefore still enables editing but leaves the current change as it was.
            model.IsEnabledCtrHotelModifiche = true;
            Ctrhotelmodifiche CtrHotelModifiche = this.lvwCtrHotelModifiche.SelectedItem as Ctrhotelmodifiche;
            if (CtrHotelModifiche == null) return;
            model.CtrHotelModificheCorrente = CtrHotelModifiche.Clone() as Ctrhotelmodifiche;            
        }
    }
}
