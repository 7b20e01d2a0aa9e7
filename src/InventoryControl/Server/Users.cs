/*
 * Covers sign-in and user management through Request. Auth, GetUsers, CreateUser, EditPrinterUser
 * and DeleteUser return the raw Response. Only Auth can return a failed one, because Request.Get
 * turns failure into a return value only for "auth" and the others throw. GetPrinterUser builds an
 * Entities.User from the reply, and RestorePassword goes through the trial host.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;

namespace InventoryControl.Server
{
    public static class Users
    {
        /// <summary>
        /// Credentials come from CurrentUser inside Request.Get. Callers must check IsSuccess on
        /// the result, since a failure comes back as a Response instead of an exception.
        /// </summary>
        public async static Task<Response> Auth(CancellationToken cancelToken = new CancellationToken())
        {
            return await Request.Get("auth", cancelToken);
        }

        public async static Task<Response> GetUsers(CancellationToken cancelToken = new CancellationToken())
        {
            return await Request.Get("get_users", cancelToken);
        }

        public async static Task<Response> CreateUser(string username, string password, string role, string bindings, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("username", username);
            parameters.Add("password", password);
            parameters.Add("role", role);
            parameters.Add("bindings", bindings);
            return await Request.Post("create_user", parameters, cancelToken);
        }

        public async static Task<Response> EditPrinterUser(string username, string password, string options, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("username", username);
            parameters.Add("password", password);
            parameters.Add("options", options);
            return await Request.Post("edit_printer_user", parameters, cancelToken);
        }

        public async static Task<Entities.User> GetPrinterUser(CancellationToken cancelToken = new CancellationToken())
        {
            var response = await Request.Get("get_printer_user", cancelToken);
            var user = new Entities.User();
            // Username and password must be present in the reply. The catch only covers options,
            // so when that field is absent the user gets an empty options string.
            user.Username = response.Message["username"].ToString();
            user.Password = response.Message["password"].ToString();
            try
            {
                user.Options = response.Message["options"].ToString();
            }
            catch
            {
                user.Options = "";
            }
            return user;
        }

        /// <summary>
        /// Sent through PostTrial, so no password is included. The current App.SoftKey is passed as
        /// the key, and the reply's result text is returned.
        /// </summary>
        public async static Task<string> RestorePassword(string username, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("username", username);
            parameters.Add("key", App.SoftKey);

            var response = await Request.PostTrial("restore_password", parameters, cancelToken);
            return response.Message.ToString();
        }

        public async static Task<Response> DeleteUser(string username, CancellationToken cancelToken = new CancellationToken())
        {
            var parameters = new Dictionary<string, string>();
            parameters.Add("username", username);
            return await Request.Post("delete_user", parameters, cancelToken);
        }
    }
}
