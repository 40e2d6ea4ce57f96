/*
 * Join row linking one phone cost rule to one phone prefix, so a rule can cover many prefixes and
 * a prefix can appear in many rules.
 */
namespace Libreria.Model;

public class pianitelefoniciprefissi
{
    public int Id { get; set; }

    public int IdPianiTelefoniciCosti { get; set; }

    public int IdPrefissiTelefonici { get; set; }

    public virtual pianitelefonicicosti pianitelefonicicosti { get; set; }

    public virtual prefissitelefonici prefissitelefonici { get; set; }
}
