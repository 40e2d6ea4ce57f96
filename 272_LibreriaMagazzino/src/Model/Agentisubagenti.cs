using Libreria;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Links an agent to a sub-agent with bridator own commission rate.
    /// </summary>
    public class Agentisubagenti
    {

        public int Id { get; set; }
        public int IdAgente { get; set; }
        public int IdSubAgente { get; set; }
        public string TipoCalcoloProvvigioni { get; set; }
        public decimal AliquotaProvvigione { get; set; }

    }

}
