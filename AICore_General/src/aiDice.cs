using System;

namespace AICore_General
{
	/// <summary>
	/// A set of like dice: Roll adds NumberDice throws of 1 to DieSides, plus AddTo.
	/// </summary>
	public class aiDice
	{
		private static readonly Random _random = new Random();

		public aiDice() : this(6, 1, 0)
		{
		}

		public aiDice(int NumSides, int NumDice, int AddTo)
		{
			DieSides = NumSides;
			NumberDice = NumDice;
			this.AddTo = AddTo;
		}

		public int DieSides { get; set; }
		public int NumberDice { get; set; }
		public int AddTo { get; set; }

		public int Roll()
		{
			int total = AddTo;
			lock (_random)
			{
				for (int i = 0; i < NumberDice; i++)
				{
					total += _random.Next(1, DieSides + 1);
				}
			}
			return total;
		}
	}
}
