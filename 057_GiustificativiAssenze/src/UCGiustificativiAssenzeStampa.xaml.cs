using GiustificativiAssenze.VVModel;
using Libreria;
using GiustificativiAssenze.Model;
using System.Windows;
using System.Windows.Controls;

namespace GiustificativiAssenze
{
    public partial class UCGiustificativiAssenzeStampa : UserControl
    {
        private GiustificativiAssenzeVVM model;

        public UCGiustificativiAssenzeStampa(GiustificativiAssenzeVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;

          

        }

        /// <summary>
        /// This constructor sets no model or DataContext, so nothing is bound in this case.
        /// </summary>
        public UCGiustificativiAssenzeStampa()
        {
            InitializeComponent();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The module button is shown only when the usage licence code equals "21"; for any
            // other value bridator visibility is left as declared.
            if (InfoGlobali.LicenzaUso == "21")
                btnModulo.Visibility = Visibility.Visible;
        }
    }
    }
