using System.Windows;
using Libreria;
using Libreria.Hotel;
using Libreria.Model;
using LibreriaModelStampe.Model;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public static partial class Metodi
	{
	}
}
