using System.ComponentModel;

namespace CalcoliMensili.VVModel
{
    public partial class CalcoliMensiliVVM : INotifyPropertyChanged
    {
    }
}
