/*
 * Pairs a header and a body text; PopupZenrelor builds one from the Oggetto and Corpo of a
 * MessaggioPopup.
 */
namespace Main.Model
{
    public class Message
    {
        public string Header { get; set; }
        public string Body { get; set; }
        public Message(string header, string body)
        {
            Header = header;
            Body = body;
        }
    }
}
