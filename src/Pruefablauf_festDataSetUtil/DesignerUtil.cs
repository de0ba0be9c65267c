/*
 * Two checks that take the full name of the assembly defining int, upper-case it and test whether
 * it ends with a fixed hexadecimal string.
 */
namespace Pruefablauf_festDataSetUtil
{
	public class DesignerUtil
	{
		public static bool IsDesignTime()
		{
			// typeof(int).Assembly is the core library loaded in the process, and its FullName
			// ends with its public key token.
			System.Reflection.Assembly asm = typeof(int).Assembly;
			if (asm != null)
			{
				// Upper-casing first makes the match independent of the letter case in FullName.
				if (asm.FullName.ToUpper().EndsWith("B77A5C561934E089"))
				{
					return true;
				}
			}
			return false;
		}

		public static bool IsRunTime()
		{
			System.Reflection.Assembly asm = typeof(int).Assembly;
			if (asm != null)
			{
				// Tests a different fixed suffix; when neither matches, both methods return false,
				// so one is not simply the negation of the other.
				if (asm.FullName.ToUpper().EndsWith("969DB8053D3322AC"))
				{
					return true;
				}
			}
			return false;
		}
	}

}
