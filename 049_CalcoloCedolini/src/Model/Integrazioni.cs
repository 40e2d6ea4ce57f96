namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Sick-pay top-up of a contract (Tipo) with its profiles by seniority.
    /// </summary>
    public class Integrazioni : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public int IdContratto { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
        public System.Collections.ObjectModel.ObservableCollection<Integrazioniprofili> Profili { get; set; }
    }
}
