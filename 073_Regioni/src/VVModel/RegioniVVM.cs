/*
 * View model that exposes the provider's region collection as ListaRegioni for binding, and loads
 * it once in the constructor.
 */
using Regioni.DataAccess;
using Regioni.Model;
using System.Buffers.Binary;
using System.Collections.ObjectModel;
using System.ComponentModel;


namespace Regioni.VVModel
{
    public class RegioniVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;

        RegioniProvider provider = null;

        public ObservableCollection<Model.Regioni> ListaRegioni { get; private set; }

        public RegioniVVM(RegioniProvider provider)
        {
            this.provider = provider;
            // The collection is fetched only here. Because it is observable, later changes to its
            // contents reach the view without a PropertyChanged event.
            ListaRegioni = this.provider.GetRegioni();
           

        }
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaRegioni");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }


        
    }
}
