using AccontiCedolini.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace AccontiCedolini
{
    /// <summary>
    /// Logica di interazione per UCAccontiCedoliniStampa.xaml
    /// </summary>
    public partial class UCAccontiCedoliniStampa : UserControl
    {
        

        /// <summary>
        /// This control is only passed to the receipt preview and carries no data of bridator own.
        /// </summary>
        public UCAccontiCedoliniStampa()
        {
            this.InitializeComponent();
           
        }
    }
}
