Imports BriteVex.TYPES.TCDARTParameter.PL.MNMArticle
Imports WellaVan
Imports WellaVan.ENUMS
Imports LyMNM_TYPES.TYPES
Imports LyMNM_TYPES.ENUMS

Namespace TYPES
    ''' <summary>
    ''' Registers the article module's parameter entries with their titles, groups, types and
    ''' starting values. Every entry carries the domain id from DomainInfo, and GroupName places it
    ''' under one of GENERAL, SEARCH, PURCHASE, SALES, TRANSLATIONS, REPLACEMENTS, REPOS or the
    ''' supplier login group.
    ''' </summary>
    Public Class TARTParameterDescriptionType
        Inherits MNMParameterDescriptionType

        ''' <summary>
        ''' All entries are created and added here, so a new parameter needs its own block below
        ''' plus a key constant. Entries are added in the order written.
        ''' </summary>
        Public Sub New()

            ' Holds only the entry currently being built. Each block assigns a new object before
            ' adding it, rather than changing the one added before.
            Dim vParameterInfo As MNMParameterInfoType

            ' The group id is numeric and starts at 0 for both value and default.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_DEFAULTGROUPID",
                .ParameterType = TMNMParameterTypeEnum.ltNumeric,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Default_group_id0,
                .Description = My.Resources.Default_group_ID_when_reposito,
                .Syntax = String.Empty,
                .GroupName = "GENERAL",
                .KeyUid = cART_DEFAULTGROUPID,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltNumeric,
                .Value = 0,
                .DefaultValue = 0
            }

            ' Entries are added under KeyUid, not under ParameterCd, so lookups elsewhere go
            ' through the constants in MNMArticle.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' Like every entry in this constructor, this one sets HasCustomValue, IsReserved and
            ' IsHidden to False, and its ParameterType and DataType name the same kind (string
            ' here, elsewhere numeric or integer). A new entry that mixed the two kinds, for
            ' example ltString with ltInteger, would be the only such case in this list.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_REPOSPATH",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Path_to_the_article_repository,
                .Description = My.Resources.Select_the_path_to_the_directo,
                .Syntax = String.Empty,
                .GroupName = "GENERAL",
                .KeyUid = cART_REPOSPATH,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' The call must come before the next block reassigns vParameterInfo. If it moved below
            ' the image-path assignment, that object would be added under cART_IMAGEPATH in its
            ' place, and the repository path would never be added.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' Image and repository folders start as empty strings, so they have no path until one
            ' is set.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_IMAGEPATH",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Path_to_the_article_images,
                .Description = My.Resources.Select_the_path_to_the_directo0,
                .Syntax = String.Empty,
                .GroupName = "GENERAL",
                .KeyUid = cART_IMAGEPATH,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' The image path takes its description from the resource ending in 0, not from the one
            ' the repository path uses. The two entries therefore show separate help texts,
            ' although both are empty GENERAL strings added under different keys.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' This code has no "pART_" or "ART_PAR_" prefix. It is used exactly as written.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "NOPREFIXBRAND",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.ShortCode_when_article_has_no_,
                .Description = My.Resources.ShortCode_when_article_has_no_0,
                .Syntax = String.Empty,
                .GroupName = "GENERAL",
                .KeyUid = cART_NOPREFIXBRAND,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' Only the ParameterCd breaks the naming pattern. The key still comes from the
            ' cART_NOPREFIXBRAND constant, so a lookup by key works the same way as for the
            ' prefixed entries. Title and description read two separate resources, the second
            ' ending in 0.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' Value and DefaultValue are strings here, and they differ. The entry starts at "0",
            ' while resetting it to its default gives "100".
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "ART_PAR_SEARCHLIMIT",
                .ParameterType = TMNMParameterTypeEnum.ltInteger,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Search_limit,
                .Description = My.Resources.The_maximum_number_of_articles,
                .Syntax = String.Empty,
                .GroupName = "SEARCH",
                .KeyUid = cART_SEARCHLIMIT,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltInteger,
                .Value = "0",
                .DefaultValue = "100"
            }

            ' Right after construction, a caller reading Value gets the quoted text "0" and
            ' DefaultValue holds "100". Numeric use needs a conversion first: CInt("100") gives
            ' 100, and CInt("0") gives 0, whatever ltInteger suggests.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' Value and default both read the same resource, so the text follows the resource
            ' culture in effect when this constructor runs. The same applies to descriptions 2 and
            ' 3.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "ART_PAR_DESCRIPTION1",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Description_1_text,
                .Description = My.Resources.The_text_to_show_when_searchin,
                .Syntax = String.Empty,
                .GroupName = "SEARCH",
                .KeyUid = cART_DESCRIPTION1,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = My.Resources.Description_1,
                .DefaultValue = My.Resources.Description_1
            }

            ' Once this call runs, SEARCH holds two entries: the search limit and description 1.
            ' The next five blocks add descriptions 2 and 3 and the local and global limits to the
            ' same group.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' Built exactly like description 1. Only the ParameterCd, the title, description and
            ' value resources and the key differ, so a change to how these texts are set up has to
            ' be made in all three description blocks.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "ART_PAR_DESCRIPTION2",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Description_2_text,
                .Description = My.Resources.The_text_to_show_when_searchin0,
                .Syntax = String.Empty,
                .GroupName = "SEARCH",
                .KeyUid = cART_DESCRIPTION2,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = My.Resources.Description_2,
                .DefaultValue = My.Resources.Description_2
            }

            ' Added under cART_DESCRIPTION2. Its Value and DefaultValue are both the Description_2
            ' resource, so at this point the entry reads the same as its default.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The third description follows the same pattern and uses the resource ending in 1 for
            ' its help text. Its title, value and key all carry the number 3.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "ART_PAR_DESCRIPTION3",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Description_3_text,
                .Description = My.Resources.The_text_to_show_when_searchin1,
                .Syntax = String.Empty,
                .GroupName = "SEARCH",
                .KeyUid = cART_DESCRIPTION3,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = My.Resources.Description_3,
                .DefaultValue = My.Resources.Description_3
            }

            ' This is the last description entry. SEARCH now holds the search limit and
            ' descriptions 1 to 3, with the local and global limits still to come.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The local and global limits pass the number 0 rather than a string, for both value
            ' and default.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_LOCALSEARCHLIM",
                .ParameterType = TMNMParameterTypeEnum.ltInteger,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Limit_of_articles_in_local_art,
                .Description = My.Resources.Limit_on_the_number_of_article,
                .Syntax = String.Empty,
                .GroupName = "SEARCH",
                .KeyUid = cART_LOCALLIMIT,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltInteger,
                .Value = 0,
                .DefaultValue = 0
            }

            ' The limit is written here as the number 0. ART_PAR_SEARCHLIMIT, also ltInteger,
            ' writes "0" in quotes. Code that reads Value from entries of the same type should not
            ' assume that both entries store it in the same form.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' Same settings as the local limit: ltInteger in the SEARCH group, starting at 0 for
            ' both Value and DefaultValue. Only the code, the two resources and the
            ' cART_GLOBALLIMIT key differ.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_GLOBALSEARCHLIM",
                .ParameterType = TMNMParameterTypeEnum.ltInteger,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Limit_of_articles_in_global_ar,
                .Description = My.Resources.Limit_on_the_number_of_article0,
                .Syntax = String.Empty,
                .GroupName = "SEARCH",
                .KeyUid = cART_GLOBALLIMIT,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltInteger,
                .Value = 0,
                .DefaultValue = 0
            }

            ' With this call, SEARCH is complete at six entries: the search limit, three
            ' descriptions and the local and global limits.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The type is string, not date, because the value is written as an expression. The
            ' Syntax resource shows an example of the expected form.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "PURCH.MAXDELIVERDATE",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Maximum_predefined_delivery_da,
                .Description = My.Resources.To_prevent_the_selection_of_su,
                .Syntax = My.Resources.eg_WD_10_10_working_days,
                .GroupName = "PURCHASE",
                .KeyUid = cART_PURCHMAXDATE,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' This is the only entry in the list whose Syntax is not String.Empty. Its ParameterCd
            ' uses the dotted form, like the REPOS and login codes further down, rather than a
            ' pART_ or ART_PAR_ prefix.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The purchase, sales, translation and replacement paths each have their own group and
            ' key, although they share the same type and empty defaults.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_REPOSPATHPURCH",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Path_to_the_article_purchase_r,
                .Description = My.Resources.Select_the_path_to_the_directo1,
                .Syntax = String.Empty,
                .GroupName = "PURCHASE",
                .KeyUid = cART_REPOSPATHPURCH,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' Once this call runs, PURCHASE holds two entries: the maximum delivery date
            ' expression and this purchase repository path.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The sales path is the only entry in the SALES group. Its description reads the
            ' resource ending in 2, continuing the numbering used by the repository, image and
            ' purchase paths.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_REPOSPATHSALES",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Path_to_the_article_sales_repo,
                .Description = My.Resources.Select_the_path_to_the_directo2,
                .Syntax = String.Empty,
                .GroupName = "SALES",
                .KeyUid = cART_REPOSPATHSALES,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' Added under cART_REPOSPATHSALES. Value and DefaultValue are both String.Empty, like
            ' the other repository paths.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The translation path is the only entry in the TRANSLATIONS group, and its
            ' description reads the resource ending in 3.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_REPOSPATHTRANS",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Path_to_the_article_translatio,
                .Description = My.Resources.Select_the_path_to_the_directo3,
                .Syntax = String.Empty,
                .GroupName = "TRANSLATIONS",
                .KeyUid = cART_REPOSPATHTRANS,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' Added under cART_REPOSPATHTRANS. Its title resource is reused by the next entry, so
            ' editing that resource text changes both titles.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' This entry uses the same title resource as the translation path above, but its own
            ' description resource and key.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "pART_REPOSPATHREPLA",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = My.Resources.Path_to_the_article_translatio,
                .Description = My.Resources.Select_the_path_to_the_directo4,
                .Syntax = String.Empty,
                .GroupName = "REPLACEMENTS",
                .KeyUid = cART_REPOSPATHREPLAREAD,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' The key constant carries READ after REPLA, a suffix the ParameterCd does not have.
            ' Code that looks up the replacement path must use cART_REPOSPATHREPLAREAD. This is
            ' the only entry in REPLACEMENTS.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' From here on, titles and descriptions are fixed English strings rather than
            ' resources, so they are not localised.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "REPOS.CENTRALPATH",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = "Path to the central repository folder",
                .Description = "Select the path to the directory for the central repository",
                .Syntax = String.Empty,
                .GroupName = "REPOS",
                .KeyUid = cART_REPOSCENTRALPATH,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' The first of six REPOS entries. Central path, client path, languages, release limit,
            ' server path and working path are added in that written order.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The client path repeats the central path block with its own code, key and literal
            ' texts. Unlike the central path, its description ends with a full stop.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "REPOS.CLIENTPATH",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = "Path to the client repository folder",
                .Description = "Select the path to the directory for the client repository.",
                .Syntax = String.Empty,
                .GroupName = "REPOS",
                .KeyUid = cART_REPOSCLIENTPATH,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' Added under cART_REPOSCLIENTPATH. The central and client paths now sit next to each
            ' other in REPOS, both starting empty.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The value is a single string with ';' between the languages. Empty means no
            ' languages are listed.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "REPOS.LANGUAGES",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = "List of all available languages (seperator= ';')",
                .Description = "Fill in the available languages seperated by ';'.",
                .Syntax = String.Empty,
                .GroupName = "REPOS",
                .KeyUid = cART_REPOSLANGUAGES,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' This entry keeps every language in one string instead of using one entry per
            ' language. For instance, a value of "en;fr" lists two languages. The title and
            ' description state the ';' separator, and the Syntax field is left empty.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' This is a numeric entry, but it starts as an empty string rather than 0, so it has
            ' no number until one is set.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "REPOS.RELEASELIMIT",
                .ParameterType = TMNMParameterTypeEnum.ltNumeric,
                .DomainUid = DomainInfo.DomainUid,
                .Title = "Maximum amount of files retrieved for confirmation",
                .Description = "Fill in the maximum amount to be retrieved for confirmation.",
                .Syntax = String.Empty,
                .GroupName = "REPOS",
                .KeyUid = cART_REPOSRELEASELIMIT,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltNumeric,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' The other numeric entry, pART_DEFAULTGROUPID, starts at 0. This one starts empty.
            ' Code that reads both as numbers has to handle the empty string here before any
            ' conversion.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The server path uses the same string settings as the central and client paths. Its
            ' description, like the central one, has no closing full stop.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "REPOS.SERVERPATH",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = "Path to the server repository folder",
                .Description = "Select the path to the directory for the server repository",
                .Syntax = String.Empty,
                .GroupName = "REPOS",
                .KeyUid = cART_REPOSSERVERPATH,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' Added under cART_REPOSSERVERPATH. Only the working path is left in REPOS.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The working folder is the sixth and last REPOS entry. Unlike the three repository
            ' paths before it, its title does not mention a repository.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "REPOS.WORKPATH",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = "Path to the working folder",
                .Description = "Select the path to the working folder",
                .Syntax = String.Empty,
                .GroupName = "REPOS",
                .KeyUid = cART_REPOSWORKPATH,
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' REPOS is complete after this call. The remaining two blocks form the login group,
            ' and their keys are GUID literals instead of MNMArticle constants.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The key is written out here, not taken from MNMArticle. It must stay equal to the
            ' password constant in TCDARTParameter.Common.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "REMANTE.PASSWORD",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = "Remante password",
                .Description = "Fill in the password for Remante.",
                .Syntax = String.Empty,
                .GroupName = "REMANTE",
                .KeyUid = "{F9041551-FF7B-4CEF-8745-7F554B4C1665}",
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' Because the key is a string literal and not a constant, a typo in it compiles
            ' without error. The entry would then be added under a key that no lookup uses.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

            ' The key must stay equal to the username constant in TCDARTParameter.Common.
            vParameterInfo = New MNMParameterInfoType With {
                .ParameterCd = "REMANTE.USERNAME",
                .ParameterType = TMNMParameterTypeEnum.ltString,
                .DomainUid = DomainInfo.DomainUid,
                .Title = "Remante username",
                .Description = "Fill in the username for Remante.",
                .Syntax = String.Empty,
                .GroupName = "REMANTE",
                .KeyUid = "{C5D73FCC-47A2-47DF-B883-32EA9DEACE64}",
                .HasCustomValue = False,
                .IsReserved = False,
                .IsHidden = False,
                .DataType = GLBDataTypeEnum.ltString,
                .Value = String.Empty,
                .DefaultValue = String.Empty
            }

            ' The username is the last entry added. Both login entries share one group name, have
            ' empty starting values, and take their keys from GUID literals written inline.
            AddParameterInfo(vParameterInfo.KeyUid, vParameterInfo)

        End Sub

    End Class

End Namespace
