using Libreria;
using System;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// One attachment name taken from the split Datife.Allegati string.
    /// </summary>
    [Serializable]
    public class Datifeallegati : ZENRELORModel
    {
        private string allegato;

        public string Allegato
        {
            get => allegato;
            set
            {
                allegato = value;
                OnPropertyChanged(nameof(Allegato));
            }
        }
    }
}
