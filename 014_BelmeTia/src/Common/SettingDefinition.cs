/*
 * Maps an installation identifier to the fixed brand settings it should start with: brand code,
 * app id, app password, framework URL and download URL. GetBrandCdFromIdentifier picks a row by
 * exact string match and fills a TypeInitialData value. For the explicit cases it derives the
 * download URL from the framework URL through GetDownloadURL. The struct is returned by value, so
 * each caller gets its own copy to change.
 */
using System;

namespace BelmeTia.Common
{
    public class SettingDefinition
    {
        /// <summary>
        /// Plain value type with public fields. Copies made by assignment are independent of each
        /// other.
        /// </summary>
        public struct TypeInitialData
        {
            public string brandCd;
            public string appId;
            public string appPass;
            public string frameworkURL;
            public string downloadURL;
        }
        /// <summary>
        /// Does nothing. Both methods are static and need no instance.
        /// </summary>
        public SettingDefinition()
        {

        }

        //固定ブランド情報
        public static TypeInitialData GetBrandCdFromIdentifier(string identifier)
        {
            // Every field starts empty. Each branch of the switch, default included, then sets all
            // five, so empty values do not reach the caller.
            TypeInitialData initialData = new TypeInitialData();
            initialData.brandCd = string.Empty;
            initialData.appId = string.Empty;
            initialData.appPass = string.Empty;
            initialData.frameworkURL = string.Empty;
            initialData.downloadURL = string.Empty; 

            // The match is exact and case-sensitive. An identifier with different letter case,
            // extra spaces or no braces falls to default, and so does a null identifier, since
            // null matches no case label.
            switch (identifier)
            {
                // The framework URL here contains "infrastructure", so GetDownloadURL returns its
                // second URL even though this host name has a dev part.
                case "bf4b1cb6-054c-46d1-b554-45b3248f1329":
                    initialData.brandCd = "800";
                    initialData.appId = "YOUR_APP_ID_003";
                    initialData.appPass = "YOUR_APP_PASS_003";
                    initialData.frameworkURL = "https://infrastructure.emv.dev.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                // This framework URL lacks "infrastructure", so the download URL comes from
                // GetDownloadURL's first branch.
                case "3383c37c-17be-4fe9-a208-0de69ffdbe9e": //検収用
                    initialData.brandCd = "800";
                    initialData.appId = "YOUR_APP_ID_003";
                    initialData.appPass = "YOUR_APP_PASS_003";
                    initialData.frameworkURL = "https://pay.emv.dev.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                // Each of the twelve cases from here through 448 uses a distinct brand code with
                // an app id and password whose suffix repeats that code; for example 919 pairs
                // with the _919 values. All of them share one framework URL, so all get the same
                // download URL.
                case "2b0575d4-c619-4b3f-9660-491516b2e53d": //prod用
                    initialData.brandCd = "919";
                    initialData.appId = "YOUR_APP_ID_919";
                    initialData.appPass = "YOUR_APP_PASS_919";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "2e77a954-9e1d-4d0c-bd31-2c5a827a2b87": //prod用
                    initialData.brandCd = "918";
                    initialData.appId = "YOUR_APP_ID_918";
                    initialData.appPass = "YOUR_APP_PASS_918";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "fb54df6d-c0ed-4c51-9b8c-860db81784c5": //prod用
                    initialData.brandCd = "911";
                    initialData.appId = "YOUR_APP_ID_911";
                    initialData.appPass = "YOUR_APP_PASS_911";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "5f06f72f-c5b4-42cf-b119-19074b2f16f7": //prod用
                    initialData.brandCd = "910";
                    initialData.appId = "YOUR_APP_ID_910";
                    initialData.appPass = "YOUR_APP_PASS_910";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "c25e2258-7803-4be1-84d6-e814558cd49b": //prod用
                    initialData.brandCd = "904";
                    initialData.appId = "YOUR_APP_ID_904";
                    initialData.appPass = "YOUR_APP_PASS_904";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "49db4069-c4e5-4432-8c15-6c5d603b64ad": //prod用
                    initialData.brandCd = "905";
                    initialData.appId = "YOUR_APP_ID_905";
                    initialData.appPass = "YOUR_APP_PASS_905";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "b4aff23b-ed4f-4f84-8024-d8ce0a78635c": //prod用
                    initialData.brandCd = "907";
                    initialData.appId = "YOUR_APP_ID_907";
                    initialData.appPass = "YOUR_APP_PASS_907";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "6cdbc2d7-c0ca-4f89-aa67-83660d244c25": //prod用
                    initialData.brandCd = "909";
                    initialData.appId = "YOUR_APP_ID_909";
                    initialData.appPass = "YOUR_APP_PASS_909";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "60e9edbb-cb09-4a80-ae8a-64b16c4bfb9a": //prod用
                    initialData.brandCd = "902";
                    initialData.appId = "YOUR_APP_ID_902";
                    initialData.appPass = "YOUR_APP_PASS_902";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "823b3651-b09f-4837-91a2-380438a2ca9c": //prod用
                    initialData.brandCd = "906";
                    initialData.appId = "YOUR_APP_ID_906";
                    initialData.appPass = "YOUR_APP_PASS_906";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "f23c7fa3-18eb-4825-9fde-6fe7abb39933": //prod用
                    initialData.brandCd = "908";
                    initialData.appId = "YOUR_APP_ID_908";
                    initialData.appPass = "YOUR_APP_PASS_908";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                case "add7bcaf-98cd-4171-a54d-5b185ce8b50b": //prod用
                    initialData.brandCd = "903";
                    initialData.appId = "YOUR_APP_ID_903";
                    initialData.appPass = "YOUR_APP_PASS_903";
                    initialData.frameworkURL = "https://infrastructure.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                // Same brand and credentials as the first two cases and the default. Its framework
                // URL has no "infrastructure", so it gets the first download URL.
                case "4f41253f-4896-4a7a-94a9-4380a4ac74fc": //demo用
                    initialData.brandCd = "800";
                    initialData.appId = "YOUR_APP_ID_003";
                    initialData.appPass = "YOUR_APP_PASS_003";
                    initialData.frameworkURL = "https://pay.emv.example";
                    initialData.downloadURL = GetDownloadURL(initialData.frameworkURL);
                    break;
                // Reached for any unlisted identifier. The download URL is written directly rather
                // than derived, and it is the same string GetDownloadURL would return for this
                // framework URL.
                default:
                    initialData.brandCd = "800";
                    initialData.appId = "YOUR_APP_ID_003";
                    initialData.appPass = "YOUR_APP_PASS_003";
                    initialData.frameworkURL = "https://api-v3-dev.service.example";
                    initialData.downloadURL = "https://api.dev.service.example";
                    break;
            }
            return initialData;
        }

        /// <summary>
        /// Picks between two fixed download URLs by a substring test on the framework URL. For
        /// example, a URL containing "infrastructure" anywhere, host or path, returns the second;
        /// any other returns the first. A null argument throws NullReferenceException at IndexOf.
        /// </summary>
        public static string GetDownloadURL(string frameworkURL)
        {
            // IndexOf(string) compares with the current culture and is case-sensitive, so
            // "Infrastructure" with a capital letter does not match and leads to the first URL.
            if (frameworkURL.IndexOf("infrastructure") == -1)
            {
                return  "https://api.dev.service.example";
            }
            return "https://api.service.example";
        }
    }
}
