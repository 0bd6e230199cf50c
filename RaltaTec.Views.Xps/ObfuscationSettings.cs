/*
 * Sets an assembly attribute with Exclude and ApplyToMembers; the class itself is empty.
 */
using System.Reflection;

[assembly: Obfuscation(Exclude=true,ApplyToMembers=true)]

public class ObfuscationSettings
{
	public ObfuscationSettings()
	{
	}
}
