/*
 * Minimal holder of a single integer Id, with no change notifications.
 */
namespace CalcoloCedolini.Model
{
    public class TAppoggio
    {
        public int Id { get; set; }
    }
}
