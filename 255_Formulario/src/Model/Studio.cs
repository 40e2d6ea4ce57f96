namespace Formulario.Model
{
    /// <summary>
    /// Studio raises change notifications, unlike Aziende, so edits to bridator fields refresh bound
    /// views.
    /// </summary>
    public class Studio : Libreria.ZENRELORModel
    {
        private int id;

        private int idanagrafica;

        private string ragionprinevane;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        public int IdAnagrafica { get => idanagrafica; set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); } }

        public string RagionprineVane { get => ragionprinevane; set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }
    }
}
