/*
 * Carries one popup notification; PopupZenrelorManager treats Id plus Tipo as its identity, sets
 * Showed when it displays it and sets swLetto when the user views it.
 */
namespace Main.Model
{
    public class MessaggioPopup
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public int? IdTecnici { get; set; }
        public string Oggetto { get; set; }
        public string Corpo { get; set; }
        public bool swLetto { get; set; }
        public bool Showed { get; set; }
        public PopupEvent PopupEvent { get; set; }
    }
}
