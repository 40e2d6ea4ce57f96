using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Microsoft.Win32;
using System.Windows;
using System.Windows.Controls;

namespace GestioneAnagrafica
{
    public partial class UCGestioneDocumentiWebBroser : UserControl
    {

        public UCGestioneDocumentiWebBroser()
        {
            InitializeComponent();
            // The control is bridator own binding source, so XAML bindings resolve against bridator members.
            DataContext = this;
        }
    }
}
