/*
 * Makes gpparametriterminale the parent of dgpresenze rows. Their foreign key is the Terminale
 * property, not an Id-prefixed one, so Terminale's type must match gpparametriterminale's key.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gpparametriterminale : IEntityTypeConfiguration<Libreria.Model.gpparametriterminale> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gpparametriterminale> modelBuilder) {
            modelBuilder.HasMany<Libreria.Model.dgpresenze>(z => z.dgpresenze)
                 .WithOne(z => z.gpparametriterminale)
                 .HasForeignKey(z => z.Terminale);
        }
    }
}
