<!DOCTYPE html>
<!-- Stand-in page: what the item bank's inputTemplate page posts to the program on load. -->
<html><head><title>inputTemplate</title></head><body>
<h3>Edit template 3</h3>
<form name="templateForm"><input type="hidden" id="quizTemplate"><input type="hidden" id="tInternalComment"><input type="hidden" id="quizTemplatePText"><input type="hidden" id="backInfoPText"><input type="hidden" id="postAction2"><input type="submit" name="submitB"><input type="button" name="updateB"></form>
<script>
chrome.webview.postMessage("inputTemplate#3\u001dH4sIAAAAAAAAAx2LMQ7CMAwAv+InJC1MDPyAASGxeAmpnVikTpUEMlT9O7TL6Ya7FUtji06rHPBLsMN5wImYzc7kNFgzjity1tZe6S8GWSUh++hKpWbgITNVuFGHe56dXrYNv0L9LTqd8OMtLq5Mx1cHA88oPkJmaJGAc0q5iwaQCj6XQr5d9377AayTyUObAAAA\u001dH4sIAAAAAAAAAx2LMQ7CMAxFr5ILgJIUJu7AAIxeTGIXi9StkpQOVe5O2+Xp6329FXJlB6hFDoSpd/7qIRKz3ZlQe2e7bgUetdZ32oYFVknA4YO5ULXmJQMVc6fFPMYB9dYa/ISWr2i8wBwcTJjj0RVvzbOixk2YRBhPouf9bn/eXaTaigAAAA==#0#displayTemplate_JS");
</script>
</body></html>
