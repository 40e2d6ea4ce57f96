namespace RiepilogoFatturato.Model
{
    /// <summary>
    /// The hotel customer of LibreriaHotel, under the name this part's provider uses.
    /// </summary>
    public class Clifor : LibreriaHotel.Model.Clifor
    {
    }
}
