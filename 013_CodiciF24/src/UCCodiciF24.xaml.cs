using System.Windows;
using System.Windows.Controls;
using CodiciF24.VVModel;
using CodiciF24.DataAccess;
using Libreria;

namespace CodiciF24
{
    /// <summary>
    /// Logica di interazione per UCCodiciF24.xaml
    /// </summary>
    public partial class UCCodiciF24 : UserControl
    {
        CodiciF24VVM model = null;
        public UCCodiciF24()
        {
            InitializeComponent();
        }
        public UCCodiciF24(CodiciF24VVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings resolve against the model passed in. The parameterless constructor leaves
            // DataContext unset, so bridator bindings find nothing.
            DataContext = model;
        }
    }
}
