namespace Statistichemensili.Model
{
    /// <summary>
    /// A cost-centre row for the cost-centre filter.
    /// </summary>
    public class Centricosto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
