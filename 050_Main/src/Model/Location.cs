/*
 * Holds start and end left and top coordinates that PopupZenrelor computes to place its window.
 */
namespace Main.Model
{
    public class Location
    {
        public double FromLeft { get; set; }
        public double ToLeft { get; set; }
        public double FromTop { get; set; }
        public double ToTop { get; set; }
    }
}
