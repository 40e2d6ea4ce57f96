/*
 * Joins a profili row (through the short IdProfilo) to a tabmenu row, with a nullable Status for
 * that pairing.
 */
namespace Libreria.Model;

public partial class menuprofili
{
    public int Id { get; set; }

    public short IdProfilo { get; set; }

    public int IdMenu { get; set; }

    public bool? Status { get; set; }

    public virtual profili? profili { get; set; }

    public virtual tabmenu? tabmenu { get; set; }
}
