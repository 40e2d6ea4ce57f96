/*
 * Links each ftpaggiornamenti row to its ftpsezione through IdFTPSezione; ftpsezione declares the
 * same link from the other end.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ftpaggiornamenti : IEntityTypeConfiguration<Model.ftpaggiornamenti>
    {
        public void Configure(EntityTypeBuilder<Model.ftpaggiornamenti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ftpsezione).WithMany(z => z.ftpaggiornamenti).HasForeignKey(z => z.IdFTPSezione);
        }
    }
}
