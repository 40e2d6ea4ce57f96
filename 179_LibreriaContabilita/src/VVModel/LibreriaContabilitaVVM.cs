/*
 * Base view model: derived classes call OnPropertyChanged from their setters to raise
 * PropertyChanged, so bound WPF views refresh.
 */
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace LibreriaContabilita.VVModel
{
    public class LibreriaContabilitaVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler? PropertyChanged;
        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
