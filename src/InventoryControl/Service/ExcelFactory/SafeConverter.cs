using System;
using System.ComponentModel;

namespace InventoryControl.Service.ExcelFactory;

/// <summary>
/// Конвертер для строковых значений
/// </summary>
public static class SafeConverter
{
	public static object Convert(object value, Type desiredType, object defaultValue = null)
	{
		return CoerceValue(desiredType, value, defaultValue);
	}

	public static T Convert<T>(object value)
	{
		return (T)CoerceValue(typeof(T), value, default(T));
	}

	private static object CoerceValue(Type desiredType, object value, object defaultValue)
	{
		// A null value yields the default; the generic overload passes default(T), so a null
		// converted to int gives 0.
		if (value == null) return defaultValue;

		var valueType = value.GetType();
		// A value of the desired type or a subtype is returned as is, without conversion.
		if (desiredType.IsAssignableFrom(valueType)) return value;

		// Handle nullable types
		if (desiredType.IsGenericType &&
			desiredType.GetGenericTypeDefinition() == typeof(Nullable<>))
		{
			// we're trying to convert a value type to a nullable version
			// so just go to the original type instead since the conversion below
			// does not automatically do this for us
			if (valueType == typeof(string) && string.IsNullOrEmpty(value.ToString()))
				return null;

			// An empty string has already become null; other values are converted to the
			// underlying type, and the boxed result still casts to the nullable type.
			desiredType = GetNullableUnderlyingType(desiredType);
		}

		try
		{
			// Special Case: strings
			if (desiredType == typeof(string))
				return value.ToString();

			// Special case: desiredType=bool and value=0
			if (desiredType == typeof(bool) && Equals(value, "0"))
				return false;

			// Convert.ChangeType reads only "True" and "False" for bool, so the strings "0" and
			// "1" are mapped here.
			if (desiredType == typeof(bool) && Equals(value, "1"))
				return true;

			return System.Convert.ChangeType(value, desiredType);
		}
		catch
		{
			// try a type conversion, it can fail
			var convert = TypeDescriptor.GetConverter(desiredType);
			if (convert.CanConvertFrom(valueType))
				return convert.ConvertFrom(value);

			// If neither conversion applies, the original value comes back unchanged, and the cast
			// in Convert<T> may then throw InvalidCastException.
			return value;
		}
	}

	private static Type GetNullableUnderlyingType(Type type)
	{
		if (type.IsGenericType &&
			type.GetGenericTypeDefinition() == typeof(Nullable<>))
		{
			return Nullable.GetUnderlyingType(type);
		}
		return type;
	}
}
