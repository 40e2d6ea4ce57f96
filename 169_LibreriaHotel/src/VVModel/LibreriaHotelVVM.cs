/*
 * Base class for view models that implements INotifyPropertyChanged and lets subclasses raise
 * PropertyChanged.
 */
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace LibreriaHotel.VVModel;

public class LibreriaHotelVVM : INotifyPropertyChanged
{
    public event PropertyChangedEventHandler? PropertyChanged;
    public LibreriaHotelVVM()
    {
    }

    protected void OnPropertyChanged(string propertyName)
    {
        // With no subscribers the event is null, so nothing is raised.
        if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }
}
