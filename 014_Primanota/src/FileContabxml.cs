/*
 * Wraps a list of Primanota registrations in a change-notifying model. Replacing Lista raises
 * OnPropertyChanged, while adding or removing items raises only the collection's own events.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace Primanota
{
    namespace Model
    {
        public class FileContabxml : ZENRELORModel
        {
            private ObservableCollection<Primanota> lista;
            public ObservableCollection<Primanota> Lista
            {
                get { return lista; }
                set
                { 
                   lista = value;
                   OnPropertyChanged("Lista");
                }
            }
        }
    }
}
