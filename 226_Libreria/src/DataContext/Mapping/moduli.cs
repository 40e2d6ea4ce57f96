/*
 * Configures moduli with Id as its key and declares, from the parent side, one-to-many
 * relationships to profili, tabmenu, moduliprofili and moduliattivi.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class moduli : IEntityTypeConfiguration<Model.moduli>
    {
        public void Configure(EntityTypeBuilder<Model.moduli> modelBuilder)
        {
            modelBuilder.HasKey(z => z.Id);
            // For profili the foreign key is ModuloPredefinito rather than IdModulo, so each
            // profili row points at one moduli row through that column.
            modelBuilder.HasMany(z => z.profili).WithOne(z => z.moduli).HasForeignKey(z => z.ModuloPredefinito);
            modelBuilder.HasMany(z => z.tabmenu).WithOne(z => z.moduli).HasForeignKey(z => z.IdModulo);
            modelBuilder.HasMany(z => z.moduliprofili).WithOne(z => z.moduli).HasForeignKey(z => z.IdModulo);
            modelBuilder.HasMany(z => z.moduliattivi).WithOne(z => z.moduli).HasForeignKey(z => z.IdModulo);
        }
    }
}
