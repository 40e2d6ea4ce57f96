/*
 * Describes the action forwarded to OnVisualizzaMessage listeners when a popup is viewed.
 */
namespace Main.Model
{ 
    public class PopupEvent
    {
        public string Program { get; set; }
        public string Method { get; set; }

        public object[] Params { get; set; }
    }
}
