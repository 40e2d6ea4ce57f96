/*
 * Field type row with nullable switches enabling length, upper-casing and zero-padding.
 */
namespace Libreria.Model
{
    public class tipicampo
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public bool? AbilitaLunghezza { get; set; }
        public bool? AbilitaToUpper { get; set; }
        public bool? AbilitaRiempiConZeri { get; set; }
    }
}
