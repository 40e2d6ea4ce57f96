using Libreria;

namespace Disponibilita.VVModel
{
	public partial class DisponibilitaVVM : ZENRELORModel
	{
	}
}
