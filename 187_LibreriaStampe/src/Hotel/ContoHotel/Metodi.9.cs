using System.Windows;
using Libreria;
using Libreria.Model;
using LibreriaModelStampe.Model;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public static partial class Metodi
	{
	}
}
