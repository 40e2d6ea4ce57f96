/*
 * Tells EF Core how cespitivoci maps to the database. It has one parent link to cespitiraccordi
 * and three child collections: cespitigruppi, cespiticoefficienti and cespitianagrafica, each
 * keyed by IdVoce on the child.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cespitivoci : IEntityTypeConfiguration<Libreria.Model.cespitivoci>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cespitivoci> modelBuilder)
        {
            // Each of these four links is also declared in the other entity's mapping with the
            // same key. A change to a navigation name or key has to be made in both places.
            modelBuilder
                .HasOne(z => z.cespitiraccordi)
                .WithMany(z => z.cespitivoci)
                .HasForeignKey(z => z.IdCespitiRaccordi);

            modelBuilder
                .HasMany(z => z.cespitigruppi)
                .WithOne(z => z.cespitivoci)
                .HasForeignKey(z => z.IdVoce);

            modelBuilder
                .HasMany(z => z.cespiticoefficienti)
                .WithOne(z => z.cespitivoci)
                .HasForeignKey(z => z.IdVoce);

            modelBuilder
                .HasMany(z => z.cespitianagrafica)
                .WithOne(z => z.cespitivoci)
                .HasForeignKey(z => z.IdVoce);
        }
    }
}
