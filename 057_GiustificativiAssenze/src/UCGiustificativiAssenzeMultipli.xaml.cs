using GiustificativiAssenze.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GiustificativiAssenze
{
    public partial class UCGiustificativiAssenzeMultipli : UserControl
    {
        private GiustificativiAssenzeVVM model = null;
        public UCGiustificativiAssenzeMultipli()
        {
            InitializeComponent();
        }
        public UCGiustificativiAssenzeMultipli(GiustificativiAssenzeVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = model;

         

        }

       

        /// <summary>
        /// The sender is cast with as, so a sender that is not an ImageZENRELOR reaches
        /// GestioneDipendenteMultiplo as null.
        /// </summary>
        private void Image_MouseDown(object sender, MouseButtonEventArgs e)
        {
            ImageZENRELOR img = sender as ImageZENRELOR;

            model.GestioneDipendenteMultiplo(img);
        }

       
    }
}
