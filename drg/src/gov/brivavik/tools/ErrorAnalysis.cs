/*
 * Returns the root-mean-square of the given errors: it squares each value, averages the squares
 * over the array length and takes the square root, giving 0 for an empty array.
 */
using IKVM.Attributes;
using System;
using System.Runtime.CompilerServices;


namespace gov.brivavik.tools
{
	public class ErrorAnalysis : java.lang.Object
	{
		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			159, 160, 102
		})]
		public ErrorAnalysis()
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			159, 165, 134, 138, 103, 43, 198, 140
		})]
		public static double rmsError(double[] errors)
		{
			double sumOfSquares = 0.0;
			if (errors.Length == 0)
			{
				return 0.0;
			}
			int i = 0;
			while (true)
			{
				if (i >= errors.Length)
				{
					break;
				}
				sumOfSquares += errors[i] * errors[i];
				i++;
			}
			// For example, errors {3, 4} give sqrt((9 + 16) / 2), which is about 3.54.
			double result = Math.Sqrt(sumOfSquares / errors.Length);
			return result;
		}
	}
}
