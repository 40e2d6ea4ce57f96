using System.ComponentModel;

namespace ComunicazionePolivalente.VVModel;

public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
{
}
