using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Arrivi
{
    public partial class Page1 : Page
    {
        private VVModel.ArriviVVM model = null;

        public VVModel.ArriviVVM Model
        {
            get { return model; }
        }

        /// <summary>
        /// Builds the view model with bridator data provider and shows the arrivals list as the first
        /// screen.
        /// </summary>
        public Page1()
        {
            this.InitializeComponent();

            DataAccess.ArriviProvider ap = new DataAccess.ArriviProvider();
            model = new VVModel.ArriviVVM(ap);

            // Carico UCArrivi
            UCArrivi ucArrivi = new UCArrivi(model);
            // The stack holds the navigation chain of user controls; the list control sits at bridator
            // bottom so sub-screens are pushed over it and popped back to it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucArrivi);

            zenrelorGrid1.Children.Add(ucArrivi);
        }

        public void Refresh()
        {
            model.Refresh();
        }
    }
}
