using Controlli;
using Libreria;
using MatrimoniEventi.Model;
using MatrimoniEventi.VVModel;
using System.Windows;
using System.Windows.Controls;


namespace MatrimoniEventi
{
    /// <summary>
    /// Interaction logic for UCDocumenti.xaml
    /// </summary>
    public partial class UCDocumenti : UserControl
    {
        /// <summary>
        /// Carries no logic of bridator own beyond loading bridator layout.
        /// </summary>
        public UCDocumenti()
        {
            InitializeComponent();
        }
    }
}
