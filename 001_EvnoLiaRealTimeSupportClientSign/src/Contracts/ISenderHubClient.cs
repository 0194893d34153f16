/*
 * Contract implemented by SenderHubClient: the HubConnection, seven events raised when the hub
 * calls into the sender, and nine methods that each invoke one hub method.
 * RegisterInstallationAsync, ListSubscribedReceiversAsync and GetActiveAnnouncements return data
 * inside a Result, and the rest return a plain Result. In SenderHubClient an event with no
 * subscriber is skipped, except UnshipOrderByIdRequested, which then answers with an
 * unsupported-unshipping result.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using Microsoft.AspNetCore.SignalR.Client;
using EvnoLia.RealTimeSupport.Client.SignalR.Delegates;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using EvnoLia.Results;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Contracts
{
    public interface ISenderHubClient
    {
        // Properties

        HubConnection Connection { get; }



        // Events

        event ReceiverHandler ReceiverJoined;
        event ReceiverHandler ReceiverLeft;
        event FilesRequestedHandler FilesRequested;
        event ShipOrderByIdRequestedHandler ShipOrderByIdRequested;
        event UnshipOrderByIdRequestedHandler UnshipOrderByIdRequested;
        event AnnouncementsChangedHandler AnnouncementsChanged;
        event SettingsPushedHandler SettingsPushed;



        // Methods
        
        Task<Result<Installation>> RegisterInstallationAsync(Rest.RequestModels.InstallationMeta instalattioMeta);

        Task<Result<IEnumerable<ReceiverMeta>>> ListSubscribedReceiversAsync();

        Task<Result> SendRequestedFilesAsync(Rest.RequestModels.RequestedFiles files);

        Task<Result> OrderShippingSuccessfulAsync(Rest.RequestModels.ShipSuccess ship);

        Task<Result> OrderShippingFailedAsync(Rest.RequestModels.ShipFailure ship);

        Task<Result<IEnumerable<Announcement>>> GetActiveAnnouncements();

        Task<Result> StoreSettingsAsync(IDictionary<string, object> settingsDict);

        Task<Result> SettingsAppliedAsync(Rest.RequestModels.AppliedSettings settings);

        Task<Result> UpdateActionStatusAsync(Rest.RequestModels.ActionStatus actionStatus);
    }
}
