/*
 * Places apprendistatoanzianita in the middle of a chain. Each row belongs to an
 * apprendistatodecorrenze row through IdApprendistatoDecorrenze and owns apprendistatovalori rows
 * through IdApprendistatoAnzianita.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class apprendistatoanzianita : IEntityTypeConfiguration<Libreria.Model.apprendistatoanzianita>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.apprendistatoanzianita> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.apprendistatodecorrenze>(z => z.apprendistatodecorrenze)
                .WithMany(z => z.apprendistatoanzianita)
                .HasForeignKey(z => z.IdApprendistatoDecorrenze);

            // Together with the apprendistato mapping this forms the chain contratti,
            // apprendistato, apprendistatodecorrenze, apprendistatoanzianita, apprendistatovalori,
            // with each level pointing at the one above.
            modelBuilder
                .HasMany<Libreria.Model.apprendistatovalori>(z => z.apprendistatovalori)
                .WithOne(z => z.apprendistatoanzianita)
                .HasForeignKey(z => z.IdApprendistatoAnzianita);

        }
    }
}
