/*
 * Shows the model's DatiModello object. The parameterless constructor sets no DataContext, so its
 * bindings resolve only against a DataContext inherited from a parent element.
 */
using IstatHotel.Model;
using IstatHotel.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace IstatHotel
{
	/// <summary>
	/// Logica di interazione per UCIstatHotelModello.xaml
	/// </summary>
	public partial class UCIstatHotelModello : UserControl
	{
        private IstatHotelVVM model = null;

        public UCIstatHotelModello(IstatHotelVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = model.DatiModello;
		}
        public UCIstatHotelModello()
        {
            this.InitializeComponent();
        }
	}
}
