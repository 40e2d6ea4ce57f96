using System.ComponentModel;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : INotifyPropertyChanged
    {
    }

}
