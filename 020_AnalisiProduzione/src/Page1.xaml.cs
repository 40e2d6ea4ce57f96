using System.Collections.Generic;
using System.Windows;

namespace AnalisiProduzione
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private VVModel.AnalisiProduzioneVVM model = null;

        public Page1()
        {
            InitializeComponent();

            // The page creates the provider and the model that the user control and bridator bindings
            // share.
            DataAccess.AnalisiProduzioneProvider provider = new DataAccess.AnalisiProduzioneProvider();
            model = new VVModel.AnalisiProduzioneVVM(provider);

            UCAnalisiProduzione UCAnalisiProduzione = new UCAnalisiProduzione(model);
            // The stack starts with the main control at the bottom. The capacity of 20 is only an
            // initial size, not a limit.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(UCAnalisiProduzione);
            zenrelorGrid1.Children.Add(UCAnalisiProduzione);
        }
    }
}
