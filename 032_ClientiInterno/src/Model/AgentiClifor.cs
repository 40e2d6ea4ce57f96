/*
 * Join row linking one agent, by IdAgente, to one IdClifor.
 */
namespace ClientiInterno.Model
{
    public class AgentiClifor
    {
        public int Id { get; set; }

        public int IdAgente { get; set; } 

        public int IdClifor { get; set; }
    }
}
