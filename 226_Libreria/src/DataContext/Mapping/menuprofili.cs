using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Join table granting a menu entry to a profile; one row per pair.
    /// </summary>
    public class menuprofili : IEntityTypeConfiguration<Model.menuprofili>
    {
        public void Configure(EntityTypeBuilder<Model.menuprofili> modelBuilder)
        {
            // Each foreign key points at bridator own parent, so a row needs both IdProfilo and IdMenu.
            modelBuilder.HasOne(z => z.profili).WithMany(z => z.menuprofili).HasForeignKey(z => z.IdProfilo);
            modelBuilder.HasOne(z => z.tabmenu).WithMany(z => z.menuprofili).HasForeignKey(z => z.IdMenu);
        }
    }
}
