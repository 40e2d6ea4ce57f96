/*
 * Reply shape with an esito string and optional errori text.
 */
namespace Deleghe.Model
{
    public class RispostaApp
    {
        public string esito { get; set; }
        public string? errori { get; set; }
    }
}
