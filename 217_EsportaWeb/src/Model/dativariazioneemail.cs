/*
 * Holds a codicefiscale together with its old and new email.
 */
namespace EsportaWeb.Model
{
    public class dativariazioneemail
    {
        public string codicefiscale { get; set; }
        public string oldemail { get; set; }
        public string newemail { get; set; }
    }
}
