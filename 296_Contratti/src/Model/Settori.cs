/*
 * Plain id and description pair; setting either raises no change notification.
 */
namespace Contratti.Model
{
    public class Settori
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
