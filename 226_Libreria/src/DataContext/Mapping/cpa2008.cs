using System.Linq.Expressions;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

/// <summary>
/// This entity has no relationships or precision set here, so Entity Framework conventions alone
/// decide bridator mapping.
/// </summary>
public class cpa2008: IEntityTypeConfiguration<Libreria.Model.cpa2008>
{
public void Configure(EntityTypeBuilder<Libreria.Model.cpa2008> modelBuilder)
        {
        }
}
