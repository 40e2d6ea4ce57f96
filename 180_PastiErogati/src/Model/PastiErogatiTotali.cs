/*
 * Reuses all of Pastierogati under its own type, which the print summary uses for its per-type
 * total rows.
 */
namespace PastiErogati.Model
{
    public class PastiErogatiTotali : Pastierogati
    {
    }
}
