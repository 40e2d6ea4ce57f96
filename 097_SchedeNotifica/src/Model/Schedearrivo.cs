namespace SchedeNotifica.Model
{
    /// <summary>
    /// Adds nothing; exists so this namespace has bridator own type with the base class's members.
    /// </summary>
    public class Schedearrivo : LibreriaModelStampe.Model.Schedearrivo
    {
    }
}
