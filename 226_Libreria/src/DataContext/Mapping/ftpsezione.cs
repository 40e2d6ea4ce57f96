/*
 * Sets Id as the ftpsezione key and gives each section its ftpaggiornamenti rows; the matching
 * side in ftpaggiornamenti must use the same IdFTPSezione key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ftpsezione : IEntityTypeConfiguration<Model.ftpsezione>
    {
        public void Configure(EntityTypeBuilder<Model.ftpsezione> modelBuilder)
        {
            modelBuilder.HasKey(z => z.Id);
            
            modelBuilder
                .HasMany(z => z.ftpaggiornamenti)
                .WithOne(z => z.ftpsezione)
                .HasForeignKey(z => z.IdFTPSezione);
        }
    }
}
