/*
 * Declares an empty public class with no fields, methods or state.
 */
using CloudinarySDK.Api;
using CloudinarySDK.Api.Response;
using CloudinarySDK.Serialization;

namespace CloudinarySDK
{
    public class GettingStream
    {
    }
}
