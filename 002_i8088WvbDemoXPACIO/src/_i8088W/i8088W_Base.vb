' Enum values that the wrapper casts to integers for the native count-mode and trigger calls.
Namespace _i8088W
	Public Enum CountMode
		BurstCount = 0
		Continuous = 1
	End Enum

	Public Enum triggerState
		Disabled = 0
		Start = 1
		[Stop] = 2
	End Enum

End Namespace
