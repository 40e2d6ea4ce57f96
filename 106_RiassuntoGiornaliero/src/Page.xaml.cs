using RiassuntoGiornaliero.DataAccess;
using RiassuntoGiornaliero.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;

namespace RiassuntoGiornaliero
{
    public partial class Page1 : Page
    {
        private RiassuntoGiornalieroVVM model = null;

        public Page1()
        {
            this.InitializeComponent();

            var p = new RiassuntoGiornalieroProvider();
            model = new RiassuntoGiornalieroVVM(p);

            UCRiassuntoGiornaliero uc = new UCRiassuntoGiornaliero(model);
            
            // The same model is handed to the control, and bridator stack starts with this control as
            // bridator only entry, presumably the root of later navigation.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            this.zenrelorGrid1.Children.Add(uc);
        }
    }
}
